<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainWindow
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainWindow))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToTextFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToHTMLFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdatePackagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ContestInfoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.ArtistsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CountriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.QuickSearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.SearchToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.FiltersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ShowImagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.CountryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContestToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.TranslationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChartsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.DataErrorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.UpdateES3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdateLinksStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OrphanFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LinksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FAQToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckUpdateMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.DonationMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AdminToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateYearMultimediaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripEditContest = New System.Windows.Forms.ToolStripButton
        Me.ToolStripEditCountry = New System.Windows.Forms.ToolStripButton
        Me.ToolStripEditArtist = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripViewCharts = New System.Windows.Forms.ToolStripButton
        Me.ToolStripOptions = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSearchText = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripFilter = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSearchMultimedia = New System.Windows.Forms.ToolStripButton
        Me.SiteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.FacebookToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripAbout = New System.Windows.Forms.ToolStripButton
        Me.NextContestToolStripLabel = New System.Windows.Forms.ToolStripLabel
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabOperationsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddTabToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.RemoveTabToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseAllTabsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LanveLinSplit = New System.Windows.Forms.SplitContainer
        Me.TabPanel1 = New System.Windows.Forms.TabControl
        Me.TabCountries = New System.Windows.Forms.TabPage
        Me.CountriesListView = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ImagesCountriesL = New System.Windows.Forms.ImageList(Me.components)
        Me.ImagesCountries = New System.Windows.Forms.ImageList(Me.components)
        Me.TabContests = New System.Windows.Forms.TabPage
        Me.ContestsListView = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ContestsContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMultimediaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.PackageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DownloadMultimediaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.ContestPicsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContestMusicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContestVideosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImagesContestsL = New System.Windows.Forms.ImageList(Me.components)
        Me.ImagesContests = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPanel2 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPagesIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog2 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.ImagesForEntry = New System.Windows.Forms.ImageList(Me.components)
        Me.EntryContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EntryMenuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.EntryMenuOpenSame = New System.Windows.Forms.ToolStripMenuItem
        Me.EntryMenuOpenCountry = New System.Windows.Forms.ToolStripMenuItem
        Me.EntryMenuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.EntryMenuAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.EntryMenuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.EntryMenuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.EntryMenuPics = New System.Windows.Forms.ToolStripMenuItem
        Me.EntryMenuMusic = New System.Windows.Forms.ToolStripMenuItem
        Me.EntryMenuVideo = New System.Windows.Forms.ToolStripMenuItem
        Me.ContestsDataSet = New LanveLin.ContestsDataSet
        Me.ContestsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContestsTableAdapter = New ContestsDataSetTableAdapters.ContestsTableAdapter
        Me.TableAdapterManager = New ContestsDataSetTableAdapters.TableAdapterManager
        Me.ArtistsTableAdapter = New ContestsDataSetTableAdapters.ArtistsTableAdapter
        Me.CountriesTableAdapter = New ContestsDataSetTableAdapters.CountriesTableAdapter
        Me.MainEntriesTableAdapter = New ContestsDataSetTableAdapters.MainEntriesTableAdapter
        Me.MultimediaTableAdapter = New ContestsDataSetTableAdapters.MultimediaTableAdapter
        Me.CountriesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MainEntriesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ArtistsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LanguagesImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.MultimediaTableAdapter1 = New ContestsDataSetTableAdapters.MultimediaTableAdapter
        Me.MultimediaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SortImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ImportOpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.NextContestTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.TabOperationsMenu.SuspendLayout()
        Me.LanveLinSplit.Panel1.SuspendLayout()
        Me.LanveLinSplit.Panel2.SuspendLayout()
        Me.LanveLinSplit.SuspendLayout()
        Me.TabPanel1.SuspendLayout()
        Me.TabCountries.SuspendLayout()
        Me.TabContests.SuspendLayout()
        Me.ContestsContextMenuStrip.SuspendLayout()
        Me.TabPanel2.SuspendLayout()
        Me.EntryContextMenu.SuspendLayout()
        CType(Me.ContestsDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContestsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CountriesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainEntriesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArtistsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MultimediaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu, Me.SearchToolStripMenuItem1, Me.ViewMenu, Me.ToolsMenu, Me.LinksToolStripMenuItem, Me.HelpToolStripMenuItem, Me.AdminToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip, "MenuStrip")
        Me.MenuStrip.Name = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.ToolStripSeparator5, Me.ImportToolStripMenuItem, Me.ExportToolStripMenuItem, Me.ToolStripSeparator3, Me.ExitToolStripMenuItem})
        resources.ApplyResources(Me.FileMenu, "FileMenu")
        Me.FileMenu.Name = "FileMenu"
        '
        'PrintToolStripMenuItem
        '
        resources.ApplyResources(Me.PrintToolStripMenuItem, "PrintToolStripMenuItem")
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'ImportToolStripMenuItem
        '
        resources.ApplyResources(Me.ImportToolStripMenuItem, "ImportToolStripMenuItem")
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToTextFileToolStripMenuItem, Me.ToHTMLFileToolStripMenuItem})
        resources.ApplyResources(Me.ExportToolStripMenuItem, "ExportToolStripMenuItem")
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        '
        'ToTextFileToolStripMenuItem
        '
        resources.ApplyResources(Me.ToTextFileToolStripMenuItem, "ToTextFileToolStripMenuItem")
        Me.ToTextFileToolStripMenuItem.Name = "ToTextFileToolStripMenuItem"
        '
        'ToHTMLFileToolStripMenuItem
        '
        resources.ApplyResources(Me.ToHTMLFileToolStripMenuItem, "ToHTMLFileToolStripMenuItem")
        Me.ToHTMLFileToolStripMenuItem.Name = "ToHTMLFileToolStripMenuItem"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'ExitToolStripMenuItem
        '
        resources.ApplyResources(Me.ExitToolStripMenuItem, "ExitToolStripMenuItem")
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdatePackagesToolStripMenuItem, Me.ToolStripSeparator4, Me.ContestInfoToolStripMenuItem1, Me.ToolStripSeparator20, Me.ArtistsToolStripMenuItem1, Me.CountriesToolStripMenuItem})
        Me.EditMenu.Name = "EditMenu"
        resources.ApplyResources(Me.EditMenu, "EditMenu")
        '
        'UpdatePackagesToolStripMenuItem
        '
        Me.UpdatePackagesToolStripMenuItem.Image = My.Resources.Resources.online_icon
        Me.UpdatePackagesToolStripMenuItem.Name = "UpdatePackagesToolStripMenuItem"
        resources.ApplyResources(Me.UpdatePackagesToolStripMenuItem, "UpdatePackagesToolStripMenuItem")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'ContestInfoToolStripMenuItem1
        '
        resources.ApplyResources(Me.ContestInfoToolStripMenuItem1, "ContestInfoToolStripMenuItem1")
        Me.ContestInfoToolStripMenuItem1.Name = "ContestInfoToolStripMenuItem1"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        resources.ApplyResources(Me.ToolStripSeparator20, "ToolStripSeparator20")
        '
        'ArtistsToolStripMenuItem1
        '
        resources.ApplyResources(Me.ArtistsToolStripMenuItem1, "ArtistsToolStripMenuItem1")
        Me.ArtistsToolStripMenuItem1.Name = "ArtistsToolStripMenuItem1"
        '
        'CountriesToolStripMenuItem
        '
        resources.ApplyResources(Me.CountriesToolStripMenuItem, "CountriesToolStripMenuItem")
        Me.CountriesToolStripMenuItem.Name = "CountriesToolStripMenuItem"
        '
        'SearchToolStripMenuItem1
        '
        Me.SearchToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuickSearchToolStripMenuItem, Me.ToolStripSeparator9, Me.SearchToolStripMenuItem2, Me.DToolStripMenuItem, Me.ToolStripSeparator21, Me.FiltersToolStripMenuItem})
        Me.SearchToolStripMenuItem1.Name = "SearchToolStripMenuItem1"
        resources.ApplyResources(Me.SearchToolStripMenuItem1, "SearchToolStripMenuItem1")
        '
        'QuickSearchToolStripMenuItem
        '
        resources.ApplyResources(Me.QuickSearchToolStripMenuItem, "QuickSearchToolStripMenuItem")
        Me.QuickSearchToolStripMenuItem.Name = "QuickSearchToolStripMenuItem"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'SearchToolStripMenuItem2
        '
        resources.ApplyResources(Me.SearchToolStripMenuItem2, "SearchToolStripMenuItem2")
        Me.SearchToolStripMenuItem2.Name = "SearchToolStripMenuItem2"
        '
        'DToolStripMenuItem
        '
        resources.ApplyResources(Me.DToolStripMenuItem, "DToolStripMenuItem")
        Me.DToolStripMenuItem.Name = "DToolStripMenuItem"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        resources.ApplyResources(Me.ToolStripSeparator21, "ToolStripSeparator21")
        '
        'FiltersToolStripMenuItem
        '
        resources.ApplyResources(Me.FiltersToolStripMenuItem, "FiltersToolStripMenuItem")
        Me.FiltersToolStripMenuItem.Name = "FiltersToolStripMenuItem"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBarToolStripMenuItem, Me.StatusBarToolStripMenuItem, Me.ToolStripSeparator6, Me.ShowImagesToolStripMenuItem, Me.ShowDetailsToolStripMenuItem, Me.ToolStripSeparator19, Me.CountryToolStripMenuItem1, Me.ContestToolStripMenuItem1})
        Me.ViewMenu.Name = "ViewMenu"
        resources.ApplyResources(Me.ViewMenu, "ViewMenu")
        '
        'ToolBarToolStripMenuItem
        '
        Me.ToolBarToolStripMenuItem.Checked = True
        Me.ToolBarToolStripMenuItem.CheckOnClick = True
        Me.ToolBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
        resources.ApplyResources(Me.ToolBarToolStripMenuItem, "ToolBarToolStripMenuItem")
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Checked = True
        Me.StatusBarToolStripMenuItem.CheckOnClick = True
        Me.StatusBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        resources.ApplyResources(Me.StatusBarToolStripMenuItem, "StatusBarToolStripMenuItem")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'ShowImagesToolStripMenuItem
        '
        Me.ShowImagesToolStripMenuItem.Name = "ShowImagesToolStripMenuItem"
        resources.ApplyResources(Me.ShowImagesToolStripMenuItem, "ShowImagesToolStripMenuItem")
        '
        'ShowDetailsToolStripMenuItem
        '
        Me.ShowDetailsToolStripMenuItem.Name = "ShowDetailsToolStripMenuItem"
        resources.ApplyResources(Me.ShowDetailsToolStripMenuItem, "ShowDetailsToolStripMenuItem")
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        resources.ApplyResources(Me.ToolStripSeparator19, "ToolStripSeparator19")
        '
        'CountryToolStripMenuItem1
        '
        Me.CountryToolStripMenuItem1.Name = "CountryToolStripMenuItem1"
        resources.ApplyResources(Me.CountryToolStripMenuItem1, "CountryToolStripMenuItem1")
        '
        'ContestToolStripMenuItem1
        '
        Me.ContestToolStripMenuItem1.Name = "ContestToolStripMenuItem1"
        resources.ApplyResources(Me.ContestToolStripMenuItem1, "ContestToolStripMenuItem1")
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TranslationToolStripMenuItem, Me.ToolStripSeparator16, Me.OptionsToolStripMenuItem, Me.ChartsToolStripMenuItem, Me.ToolStripSeparator1, Me.DataErrorToolStripMenuItem, Me.ToolStripSeparator18, Me.UpdateES3ToolStripMenuItem, Me.UpdateLinksStripMenuItem, Me.OrphanFilesToolStripMenuItem, Me.BackupToolStripMenuItem})
        Me.ToolsMenu.Name = "ToolsMenu"
        resources.ApplyResources(Me.ToolsMenu, "ToolsMenu")
        '
        'TranslationToolStripMenuItem
        '
        resources.ApplyResources(Me.TranslationToolStripMenuItem, "TranslationToolStripMenuItem")
        Me.TranslationToolStripMenuItem.Name = "TranslationToolStripMenuItem"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'OptionsToolStripMenuItem
        '
        resources.ApplyResources(Me.OptionsToolStripMenuItem, "OptionsToolStripMenuItem")
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        '
        'ChartsToolStripMenuItem
        '
        resources.ApplyResources(Me.ChartsToolStripMenuItem, "ChartsToolStripMenuItem")
        Me.ChartsToolStripMenuItem.Name = "ChartsToolStripMenuItem"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'DataErrorToolStripMenuItem
        '
        resources.ApplyResources(Me.DataErrorToolStripMenuItem, "DataErrorToolStripMenuItem")
        Me.DataErrorToolStripMenuItem.Name = "DataErrorToolStripMenuItem"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        resources.ApplyResources(Me.ToolStripSeparator18, "ToolStripSeparator18")
        '
        'UpdateES3ToolStripMenuItem
        '
        resources.ApplyResources(Me.UpdateES3ToolStripMenuItem, "UpdateES3ToolStripMenuItem")
        Me.UpdateES3ToolStripMenuItem.Name = "UpdateES3ToolStripMenuItem"
        '
        'UpdateLinksStripMenuItem
        '
        resources.ApplyResources(Me.UpdateLinksStripMenuItem, "UpdateLinksStripMenuItem")
        Me.UpdateLinksStripMenuItem.Name = "UpdateLinksStripMenuItem"
        '
        'OrphanFilesToolStripMenuItem
        '
        resources.ApplyResources(Me.OrphanFilesToolStripMenuItem, "OrphanFilesToolStripMenuItem")
        Me.OrphanFilesToolStripMenuItem.Name = "OrphanFilesToolStripMenuItem"
        '
        'BackupToolStripMenuItem
        '
        resources.ApplyResources(Me.BackupToolStripMenuItem, "BackupToolStripMenuItem")
        Me.BackupToolStripMenuItem.Name = "BackupToolStripMenuItem"
        '
        'LinksToolStripMenuItem
        '
        Me.LinksToolStripMenuItem.Name = "LinksToolStripMenuItem"
        resources.ApplyResources(Me.LinksToolStripMenuItem, "LinksToolStripMenuItem")
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WebsiteToolStripMenuItem, Me.FAQToolStripMenuItem, Me.CheckUpdateMenuItem, Me.ToolStripSeparator14, Me.DonationMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        resources.ApplyResources(Me.HelpToolStripMenuItem, "HelpToolStripMenuItem")
        '
        'WebsiteToolStripMenuItem
        '
        resources.ApplyResources(Me.WebsiteToolStripMenuItem, "WebsiteToolStripMenuItem")
        Me.WebsiteToolStripMenuItem.Name = "WebsiteToolStripMenuItem"
        '
        'FAQToolStripMenuItem
        '
        resources.ApplyResources(Me.FAQToolStripMenuItem, "FAQToolStripMenuItem")
        Me.FAQToolStripMenuItem.Name = "FAQToolStripMenuItem"
        '
        'CheckUpdateMenuItem
        '
        resources.ApplyResources(Me.CheckUpdateMenuItem, "CheckUpdateMenuItem")
        Me.CheckUpdateMenuItem.Name = "CheckUpdateMenuItem"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        '
        'DonationMenuItem
        '
        resources.ApplyResources(Me.DonationMenuItem, "DonationMenuItem")
        Me.DonationMenuItem.Name = "DonationMenuItem"
        '
        'AboutToolStripMenuItem
        '
        resources.ApplyResources(Me.AboutToolStripMenuItem, "AboutToolStripMenuItem")
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        '
        'AdminToolStripMenuItem
        '
        Me.AdminToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateYearMultimediaToolStripMenuItem})
        Me.AdminToolStripMenuItem.Name = "AdminToolStripMenuItem"
        resources.ApplyResources(Me.AdminToolStripMenuItem, "AdminToolStripMenuItem")
        '
        'CreateYearMultimediaToolStripMenuItem
        '
        Me.CreateYearMultimediaToolStripMenuItem.Name = "CreateYearMultimediaToolStripMenuItem"
        resources.ApplyResources(Me.CreateYearMultimediaToolStripMenuItem, "CreateYearMultimediaToolStripMenuItem")
        '
        'ToolStrip
        '
        Me.ToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripEditContest, Me.ToolStripEditCountry, Me.ToolStripEditArtist, Me.ToolStripSeparator2, Me.ToolStripViewCharts, Me.ToolStripOptions, Me.ToolStripSeparator11, Me.ToolStripSearchText, Me.ToolStripFilter, Me.ToolStripSearchMultimedia, Me.SiteToolStripButton, Me.FacebookToolStripButton, Me.ToolStripAbout, Me.NextContestToolStripLabel})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        resources.ApplyResources(Me.ToolStrip, "ToolStrip")
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'ToolStripEditContest
        '
        Me.ToolStripEditContest.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripEditContest, "ToolStripEditContest")
        Me.ToolStripEditContest.Name = "ToolStripEditContest"
        '
        'ToolStripEditCountry
        '
        Me.ToolStripEditCountry.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripEditCountry, "ToolStripEditCountry")
        Me.ToolStripEditCountry.Name = "ToolStripEditCountry"
        '
        'ToolStripEditArtist
        '
        Me.ToolStripEditArtist.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripEditArtist, "ToolStripEditArtist")
        Me.ToolStripEditArtist.Name = "ToolStripEditArtist"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'ToolStripViewCharts
        '
        Me.ToolStripViewCharts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripViewCharts, "ToolStripViewCharts")
        Me.ToolStripViewCharts.Name = "ToolStripViewCharts"
        '
        'ToolStripOptions
        '
        Me.ToolStripOptions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripOptions, "ToolStripOptions")
        Me.ToolStripOptions.Name = "ToolStripOptions"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'ToolStripSearchText
        '
        Me.ToolStripSearchText.Name = "ToolStripSearchText"
        resources.ApplyResources(Me.ToolStripSearchText, "ToolStripSearchText")
        '
        'ToolStripFilter
        '
        Me.ToolStripFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripFilter, "ToolStripFilter")
        Me.ToolStripFilter.Name = "ToolStripFilter"
        '
        'ToolStripSearchMultimedia
        '
        Me.ToolStripSearchMultimedia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripSearchMultimedia, "ToolStripSearchMultimedia")
        Me.ToolStripSearchMultimedia.Name = "ToolStripSearchMultimedia"
        '
        'SiteToolStripButton
        '
        Me.SiteToolStripButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.SiteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.SiteToolStripButton, "SiteToolStripButton")
        Me.SiteToolStripButton.Name = "SiteToolStripButton"
        '
        'FacebookToolStripButton
        '
        Me.FacebookToolStripButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.FacebookToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.FacebookToolStripButton, "FacebookToolStripButton")
        Me.FacebookToolStripButton.Name = "FacebookToolStripButton"
        '
        'ToolStripAbout
        '
        Me.ToolStripAbout.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripAbout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripAbout, "ToolStripAbout")
        Me.ToolStripAbout.Name = "ToolStripAbout"
        '
        'NextContestToolStripLabel
        '
        Me.NextContestToolStripLabel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.NextContestToolStripLabel.Name = "NextContestToolStripLabel"
        resources.ApplyResources(Me.NextContestToolStripLabel, "NextContestToolStripLabel")
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        resources.ApplyResources(Me.StatusStrip, "StatusStrip")
        Me.StatusStrip.Name = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        resources.ApplyResources(Me.ToolStripStatusLabel, "ToolStripStatusLabel")
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        '
        'ToolStripStatusLabel1
        '
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        resources.ApplyResources(Me.ToolStripStatusLabel2, "ToolStripStatusLabel2")
        '
        'TabOperationsMenu
        '
        Me.TabOperationsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddTabToolStripMenuItem, Me.ToolStripSeparator12, Me.RemoveTabToolStripMenuItem, Me.CloseAllTabsToolStripMenuItem})
        Me.TabOperationsMenu.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.TabOperationsMenu, "TabOperationsMenu")
        '
        'AddTabToolStripMenuItem
        '
        Me.AddTabToolStripMenuItem.Name = "AddTabToolStripMenuItem"
        resources.ApplyResources(Me.AddTabToolStripMenuItem, "AddTabToolStripMenuItem")
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'RemoveTabToolStripMenuItem
        '
        Me.RemoveTabToolStripMenuItem.Name = "RemoveTabToolStripMenuItem"
        resources.ApplyResources(Me.RemoveTabToolStripMenuItem, "RemoveTabToolStripMenuItem")
        '
        'CloseAllTabsToolStripMenuItem
        '
        Me.CloseAllTabsToolStripMenuItem.Name = "CloseAllTabsToolStripMenuItem"
        resources.ApplyResources(Me.CloseAllTabsToolStripMenuItem, "CloseAllTabsToolStripMenuItem")
        '
        'LanveLinSplit
        '
        Me.LanveLinSplit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.LanveLinSplit, "LanveLinSplit")
        Me.LanveLinSplit.Name = "LanveLinSplit"
        '
        'LanveLinSplit.Panel1
        '
        Me.LanveLinSplit.Panel1.Controls.Add(Me.TabPanel1)
        '
        'LanveLinSplit.Panel2
        '
        Me.LanveLinSplit.Panel2.Controls.Add(Me.TabPanel2)
        '
        'TabPanel1
        '
        Me.TabPanel1.Controls.Add(Me.TabCountries)
        Me.TabPanel1.Controls.Add(Me.TabContests)
        resources.ApplyResources(Me.TabPanel1, "TabPanel1")
        Me.TabPanel1.Name = "TabPanel1"
        Me.TabPanel1.SelectedIndex = 0
        '
        'TabCountries
        '
        Me.TabCountries.BackColor = System.Drawing.SystemColors.MenuBar
        Me.TabCountries.Controls.Add(Me.CountriesListView)
        resources.ApplyResources(Me.TabCountries, "TabCountries")
        Me.TabCountries.Name = "TabCountries"
        '
        'CountriesListView
        '
        Me.CountriesListView.BackColor = System.Drawing.SystemColors.Window
        Me.CountriesListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4})
        resources.ApplyResources(Me.CountriesListView, "CountriesListView")
        Me.CountriesListView.FullRowSelect = True
        Me.CountriesListView.GridLines = True
        Me.CountriesListView.LargeImageList = Me.ImagesCountriesL
        Me.CountriesListView.MultiSelect = False
        Me.CountriesListView.Name = "CountriesListView"
        Me.CountriesListView.SmallImageList = Me.ImagesCountries
        Me.CountriesListView.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.CountriesListView.UseCompatibleStateImageBehavior = False
        Me.CountriesListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'ImagesCountriesL
        '
        Me.ImagesCountriesL.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        resources.ApplyResources(Me.ImagesCountriesL, "ImagesCountriesL")
        Me.ImagesCountriesL.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImagesCountries
        '
        Me.ImagesCountries.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        resources.ApplyResources(Me.ImagesCountries, "ImagesCountries")
        Me.ImagesCountries.TransparentColor = System.Drawing.Color.Transparent
        '
        'TabContests
        '
        Me.TabContests.Controls.Add(Me.ContestsListView)
        resources.ApplyResources(Me.TabContests, "TabContests")
        Me.TabContests.Name = "TabContests"
        Me.TabContests.UseVisualStyleBackColor = True
        '
        'ContestsListView
        '
        Me.ContestsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.ContestsListView.ContextMenuStrip = Me.ContestsContextMenuStrip
        resources.ApplyResources(Me.ContestsListView, "ContestsListView")
        Me.ContestsListView.FullRowSelect = True
        Me.ContestsListView.GridLines = True
        Me.ContestsListView.LargeImageList = Me.ImagesContestsL
        Me.ContestsListView.MultiSelect = False
        Me.ContestsListView.Name = "ContestsListView"
        Me.ContestsListView.SmallImageList = Me.ImagesContests
        Me.ContestsListView.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ContestsListView.UseCompatibleStateImageBehavior = False
        Me.ContestsListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ContestsContextMenuStrip
        '
        Me.ContestsContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem, Me.EditToolStripMenuItem, Me.EditMultimediaToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.ToolStripSeparator17, Me.PackageToolStripMenuItem, Me.DownloadMultimediaToolStripMenuItem, Me.ToolStripSeparator22, Me.ContestPicsToolStripMenuItem, Me.ContestMusicToolStripMenuItem, Me.ContestVideosToolStripMenuItem})
        Me.ContestsContextMenuStrip.Name = "ContestsContextMenuStrip"
        resources.ApplyResources(Me.ContestsContextMenuStrip, "ContestsContextMenuStrip")
        '
        'AddToolStripMenuItem
        '
        resources.ApplyResources(Me.AddToolStripMenuItem, "AddToolStripMenuItem")
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        '
        'EditToolStripMenuItem
        '
        resources.ApplyResources(Me.EditToolStripMenuItem, "EditToolStripMenuItem")
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        '
        'EditMultimediaToolStripMenuItem
        '
        resources.ApplyResources(Me.EditMultimediaToolStripMenuItem, "EditMultimediaToolStripMenuItem")
        Me.EditMultimediaToolStripMenuItem.Name = "EditMultimediaToolStripMenuItem"
        '
        'DeleteToolStripMenuItem
        '
        resources.ApplyResources(Me.DeleteToolStripMenuItem, "DeleteToolStripMenuItem")
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        resources.ApplyResources(Me.ToolStripSeparator17, "ToolStripSeparator17")
        '
        'PackageToolStripMenuItem
        '
        resources.ApplyResources(Me.PackageToolStripMenuItem, "PackageToolStripMenuItem")
        Me.PackageToolStripMenuItem.Name = "PackageToolStripMenuItem"
        '
        'DownloadMultimediaToolStripMenuItem
        '
        resources.ApplyResources(Me.DownloadMultimediaToolStripMenuItem, "DownloadMultimediaToolStripMenuItem")
        Me.DownloadMultimediaToolStripMenuItem.Name = "DownloadMultimediaToolStripMenuItem"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        resources.ApplyResources(Me.ToolStripSeparator22, "ToolStripSeparator22")
        '
        'ContestPicsToolStripMenuItem
        '
        Me.ContestPicsToolStripMenuItem.Image = My.Resources.Resources.photoicon32
        Me.ContestPicsToolStripMenuItem.Name = "ContestPicsToolStripMenuItem"
        resources.ApplyResources(Me.ContestPicsToolStripMenuItem, "ContestPicsToolStripMenuItem")
        '
        'ContestMusicToolStripMenuItem
        '
        resources.ApplyResources(Me.ContestMusicToolStripMenuItem, "ContestMusicToolStripMenuItem")
        Me.ContestMusicToolStripMenuItem.Name = "ContestMusicToolStripMenuItem"
        '
        'ContestVideosToolStripMenuItem
        '
        resources.ApplyResources(Me.ContestVideosToolStripMenuItem, "ContestVideosToolStripMenuItem")
        Me.ContestVideosToolStripMenuItem.Name = "ContestVideosToolStripMenuItem"
        '
        'ImagesContestsL
        '
        Me.ImagesContestsL.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        resources.ApplyResources(Me.ImagesContestsL, "ImagesContestsL")
        Me.ImagesContestsL.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImagesContests
        '
        Me.ImagesContests.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        resources.ApplyResources(Me.ImagesContests, "ImagesContests")
        Me.ImagesContests.TransparentColor = System.Drawing.Color.Transparent
        '
        'TabPanel2
        '
        Me.TabPanel2.ContextMenuStrip = Me.TabOperationsMenu
        Me.TabPanel2.Controls.Add(Me.TabPage1)
        Me.TabPanel2.ImageList = Me.TabPagesIcons
        resources.ApplyResources(Me.TabPanel2, "TabPanel2")
        Me.TabPanel2.Name = "TabPanel2"
        Me.TabPanel2.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.MenuBar
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        '
        'TabPagesIcons
        '
        Me.TabPagesIcons.ImageStream = CType(resources.GetObject("TabPagesIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TabPagesIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.TabPagesIcons.Images.SetKeyName(0, "eurovision-logo.jpg")
        Me.TabPagesIcons.Images.SetKeyName(1, "europe.gif")
        Me.TabPagesIcons.Images.SetKeyName(2, "microphone-icon.png")
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Name = "Label1"
        '
        'PrintPreviewDialog2
        '
        resources.ApplyResources(Me.PrintPreviewDialog2, "PrintPreviewDialog2")
        Me.PrintPreviewDialog2.Name = "PrintPreviewDialog1"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ImagesForEntry
        '
        Me.ImagesForEntry.ImageStream = CType(resources.GetObject("ImagesForEntry.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImagesForEntry.TransparentColor = System.Drawing.Color.Transparent
        Me.ImagesForEntry.Images.SetKeyName(0, "Pen.png")
        Me.ImagesForEntry.Images.SetKeyName(1, "Printer.png")
        Me.ImagesForEntry.Images.SetKeyName(2, "photoicon32.png")
        Me.ImagesForEntry.Images.SetKeyName(3, "music.png")
        Me.ImagesForEntry.Images.SetKeyName(4, "Video.png")
        Me.ImagesForEntry.Images.SetKeyName(5, "points-rec.ico")
        Me.ImagesForEntry.Images.SetKeyName(6, "points-given.ico")
        Me.ImagesForEntry.Images.SetKeyName(7, "scoresheet.png")
        Me.ImagesForEntry.Images.SetKeyName(8, "refresh32.png")
        '
        'EntryContextMenu
        '
        Me.EntryContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntryMenuOpen, Me.EntryMenuOpenSame, Me.EntryMenuOpenCountry, Me.EntryMenuPrint, Me.ToolStripSeparator13, Me.EntryMenuAdd, Me.EntryMenuEdit, Me.EntryMenuDelete, Me.ToolStripSeparator15, Me.EntryMenuPics, Me.EntryMenuMusic, Me.EntryMenuVideo})
        Me.EntryContextMenu.Name = "EntryContextMenu"
        resources.ApplyResources(Me.EntryContextMenu, "EntryContextMenu")
        '
        'EntryMenuOpen
        '
        resources.ApplyResources(Me.EntryMenuOpen, "EntryMenuOpen")
        Me.EntryMenuOpen.Name = "EntryMenuOpen"
        '
        'EntryMenuOpenSame
        '
        resources.ApplyResources(Me.EntryMenuOpenSame, "EntryMenuOpenSame")
        Me.EntryMenuOpenSame.Name = "EntryMenuOpenSame"
        '
        'EntryMenuOpenCountry
        '
        resources.ApplyResources(Me.EntryMenuOpenCountry, "EntryMenuOpenCountry")
        Me.EntryMenuOpenCountry.Name = "EntryMenuOpenCountry"
        '
        'EntryMenuPrint
        '
        resources.ApplyResources(Me.EntryMenuPrint, "EntryMenuPrint")
        Me.EntryMenuPrint.Name = "EntryMenuPrint"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        '
        'EntryMenuAdd
        '
        resources.ApplyResources(Me.EntryMenuAdd, "EntryMenuAdd")
        Me.EntryMenuAdd.Name = "EntryMenuAdd"
        '
        'EntryMenuEdit
        '
        resources.ApplyResources(Me.EntryMenuEdit, "EntryMenuEdit")
        Me.EntryMenuEdit.Name = "EntryMenuEdit"
        '
        'EntryMenuDelete
        '
        resources.ApplyResources(Me.EntryMenuDelete, "EntryMenuDelete")
        Me.EntryMenuDelete.Name = "EntryMenuDelete"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        '
        'EntryMenuPics
        '
        Me.EntryMenuPics.Image = My.Resources.Resources.photoicon32
        Me.EntryMenuPics.Name = "EntryMenuPics"
        resources.ApplyResources(Me.EntryMenuPics, "EntryMenuPics")
        '
        'EntryMenuMusic
        '
        resources.ApplyResources(Me.EntryMenuMusic, "EntryMenuMusic")
        Me.EntryMenuMusic.Name = "EntryMenuMusic"
        '
        'EntryMenuVideo
        '
        resources.ApplyResources(Me.EntryMenuVideo, "EntryMenuVideo")
        Me.EntryMenuVideo.Name = "EntryMenuVideo"
        '
        'ContestsDataSet
        '
        Me.ContestsDataSet.DataSetName = "ContestsDataSet"
        Me.ContestsDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ContestsBindingSource
        '
        Me.ContestsBindingSource.DataMember = "Contests"
        Me.ContestsBindingSource.DataSource = Me.ContestsDataSet
        '
        'ContestsTableAdapter
        '
        Me.ContestsTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.ArtistsTableAdapter = Me.ArtistsTableAdapter
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.ContestsTableAdapter = Me.ContestsTableAdapter
        Me.TableAdapterManager.CountriesTableAdapter = Me.CountriesTableAdapter
        Me.TableAdapterManager.MainEntriesTableAdapter = Me.MainEntriesTableAdapter
        Me.TableAdapterManager.MultimediaTableAdapter = Me.MultimediaTableAdapter
        Me.TableAdapterManager.UpdateOrder = ContestsDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'ArtistsTableAdapter
        '
        Me.ArtistsTableAdapter.ClearBeforeFill = True
        '
        'CountriesTableAdapter
        '
        Me.CountriesTableAdapter.ClearBeforeFill = True
        '
        'MainEntriesTableAdapter
        '
        Me.MainEntriesTableAdapter.ClearBeforeFill = True
        '
        'MultimediaTableAdapter
        '
        Me.MultimediaTableAdapter.ClearBeforeFill = True
        '
        'CountriesBindingSource
        '
        Me.CountriesBindingSource.DataMember = "Countries"
        Me.CountriesBindingSource.DataSource = Me.ContestsDataSet
        '
        'MainEntriesBindingSource
        '
        Me.MainEntriesBindingSource.DataMember = "MainEntries"
        Me.MainEntriesBindingSource.DataSource = Me.ContestsDataSet
        '
        'ArtistsBindingSource
        '
        Me.ArtistsBindingSource.DataMember = "Artists"
        Me.ArtistsBindingSource.DataSource = Me.ContestsDataSet
        '
        'LanguagesImageList
        '
        Me.LanguagesImageList.ImageStream = CType(resources.GetObject("LanguagesImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.LanguagesImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.LanguagesImageList.Images.SetKeyName(0, "Pen.png")
        Me.LanguagesImageList.Images.SetKeyName(1, "tick.gif")
        '
        'MultimediaTableAdapter1
        '
        Me.MultimediaTableAdapter1.ClearBeforeFill = True
        '
        'MultimediaBindingSource
        '
        Me.MultimediaBindingSource.DataMember = "Multimedia"
        Me.MultimediaBindingSource.DataSource = Me.ContestsDataSet
        '
        'SortImageList
        '
        Me.SortImageList.ImageStream = CType(resources.GetObject("SortImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.SortImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.SortImageList.Images.SetKeyName(0, "sort-down.gif")
        Me.SortImageList.Images.SetKeyName(1, "sort-up.gif")
        '
        'ImportOpenFileDialog
        '
        Me.ImportOpenFileDialog.FileName = "OpenFileDialog1"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'NextContestTimer
        '
        Me.NextContestTimer.Interval = 1000
        '
        'MainWindow
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LanveLinSplit)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MainWindow"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.TabOperationsMenu.ResumeLayout(False)
        Me.LanveLinSplit.Panel1.ResumeLayout(False)
        Me.LanveLinSplit.Panel2.ResumeLayout(False)
        Me.LanveLinSplit.ResumeLayout(False)
        Me.TabPanel1.ResumeLayout(False)
        Me.TabCountries.ResumeLayout(False)
        Me.TabContests.ResumeLayout(False)
        Me.ContestsContextMenuStrip.ResumeLayout(False)
        Me.TabPanel2.ResumeLayout(False)
        Me.EntryContextMenu.ResumeLayout(False)
        CType(Me.ContestsDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContestsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CountriesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainEntriesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArtistsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MultimediaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToTextFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToHTMLFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdatePackagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContestInfoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ArtistsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CountriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickSearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SearchToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FiltersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CountryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContestToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChartsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataErrorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UpdateES3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateLinksStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrphanFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FAQToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckUpdateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DonationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdminToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateYearMultimediaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripEditContest As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripEditCountry As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripEditArtist As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripViewCharts As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripOptions As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripFilter As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSearchMultimedia As System.Windows.Forms.ToolStripButton
    Friend WithEvents SiteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FacebookToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripAbout As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TabOperationsMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddTabToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RemoveTabToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllTabsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LanveLinSplit As System.Windows.Forms.SplitContainer
    Friend WithEvents TabCountries As System.Windows.Forms.TabPage
    Friend WithEvents ImagesCountriesL As System.Windows.Forms.ImageList
    Friend WithEvents ImagesCountries As System.Windows.Forms.ImageList
    Friend WithEvents TabContests As System.Windows.Forms.TabPage
    Friend WithEvents ContestsContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImagesContestsL As System.Windows.Forms.ImageList
    Friend WithEvents ImagesContests As System.Windows.Forms.ImageList
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPagesIcons As System.Windows.Forms.ImageList
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog2 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents ImagesForEntry As System.Windows.Forms.ImageList
    Friend WithEvents EntryContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EntryMenuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntryMenuOpenSame As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntryMenuOpenCountry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntryMenuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EntryMenuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntryMenuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntryMenuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EntryMenuPics As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableAdapterManager As LanveLin.ContestsDataSetTableAdapters.TableAdapterManager
    Friend WithEvents LanguagesImageList As System.Windows.Forms.ImageList
    Friend WithEvents MultimediaTableAdapter1 As LanveLin.ContestsDataSetTableAdapters.MultimediaTableAdapter
    Friend WithEvents SortImageList As System.Windows.Forms.ImageList
    Friend WithEvents NextContestTimer As System.Windows.Forms.Timer
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
End Class
