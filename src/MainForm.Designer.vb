Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents TextBox_ArticleNumber As System.Windows.Forms.TextBox
    Friend WithEvents Button_CreateMacro As System.Windows.Forms.Button
    Friend WithEvents DataBase As System.Data.DataSet
    Friend WithEvents Table_Article As System.Data.DataTable
    Friend WithEvents Number As System.Data.DataColumn
    Friend WithEvents ArticleNumber As System.Data.DataColumn
    Friend WithEvents PictureFileName As System.Data.DataColumn
    Friend WithEvents ConnectorType As System.Data.DataColumn
    Friend WithEvents ProductCode As System.Data.DataColumn
    Friend WithEvents Voltage As System.Data.DataColumn
    Friend WithEvents VoltageType As System.Data.DataColumn
    Friend WithEvents MaxCurrent As System.Data.DataColumn
    Friend WithEvents Mass As System.Data.DataColumn
    Friend WithEvents WireCrossSection As System.Data.DataColumn
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Info_de_DE As System.Data.DataColumn
    Friend WithEvents Info_en_US As System.Data.DataColumn
    Friend WithEvents TreeStructure As System.Data.DataColumn
    Friend WithEvents Button_CreateArticleData As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CableLength As System.Data.DataColumn
    Friend WithEvents WireCount As System.Data.DataColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PowerDissipation As System.Data.DataColumn
    Friend WithEvents UL_Filenumber As System.Data.DataColumn
    Friend WithEvents Height As System.Data.DataColumn
    Friend WithEvents Depth As System.Data.DataColumn
    Friend WithEvents Width As System.Data.DataColumn
    Friend WithEvents DistanceLeft As System.Data.DataColumn
    Friend WithEvents DistanceRight As System.Data.DataColumn
    Friend WithEvents DistanceTop As System.Data.DataColumn
    Friend WithEvents DistanceBottom As System.Data.DataColumn
    Friend WithEvents ExternalPlacement As System.Data.DataColumn
    Friend WithEvents ARTICLE_CODELETTER As System.Data.DataColumn
    Friend WithEvents Label_TargetPathMacros As System.Windows.Forms.Label
    Friend WithEvents Button_FolderArticlesStorage As System.Windows.Forms.Button
    Friend WithEvents Button_FolderMacroStorage As System.Windows.Forms.Button
    Friend WithEvents Label_PathArticles As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_PathMacro As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_CreateArticleData As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton_CreateMacroData As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditTargetPathForMacroStorageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditTargetPathForArticleDataStorageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateArticleDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateMacroDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateAllMacrosAndDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList_MenuImages As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_ClearSelection As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents CableType As System.Data.DataColumn
    Friend WithEvents OuterDiameter As System.Data.DataColumn
    Friend WithEvents MinBendingRadius As System.Data.DataColumn
    Friend WithEvents Copperfactor As System.Data.DataColumn
    Friend WithEvents CableWeightPerMeter As System.Data.DataColumn
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglischToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeutschToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoDetectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents ArticleNumberDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductCodeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PictureFileNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTargetPathForMacroStorageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTargetPathForArticleDataStorageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglischToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeutschToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoDetectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateArticleDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateMacroDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateAllMacrosAndDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_CreateArticleData = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_CreateMacroData = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_ClearSelection = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.ImageList_MenuImages = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox_ArticleNumber = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label_TargetPathMacros = New System.Windows.Forms.Label()
        Me.Label_PathMacro = New System.Windows.Forms.Label()
        Me.Button_FolderMacroStorage = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_PathArticles = New System.Windows.Forms.Label()
        Me.Button_FolderArticlesStorage = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button_CreateArticleData = New System.Windows.Forms.Button()
        Me.Button_CreateMacro = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataBase = New System.Data.DataSet()
        Me.Table_Article = New System.Data.DataTable()
        Me.Number = New System.Data.DataColumn()
        Me.ArticleNumber = New System.Data.DataColumn()
        Me.WireCrossSection = New System.Data.DataColumn()
        Me.ConnectorType = New System.Data.DataColumn()
        Me.PictureFileName = New System.Data.DataColumn()
        Me.ProductCode = New System.Data.DataColumn()
        Me.Voltage = New System.Data.DataColumn()
        Me.VoltageType = New System.Data.DataColumn()
        Me.MaxCurrent = New System.Data.DataColumn()
        Me.Mass = New System.Data.DataColumn()
        Me.Info_de_DE = New System.Data.DataColumn()
        Me.Info_en_US = New System.Data.DataColumn()
        Me.TreeStructure = New System.Data.DataColumn()
        Me.CableLength = New System.Data.DataColumn()
        Me.WireCount = New System.Data.DataColumn()
        Me.PowerDissipation = New System.Data.DataColumn()
        Me.UL_Filenumber = New System.Data.DataColumn()
        Me.Height = New System.Data.DataColumn()
        Me.Depth = New System.Data.DataColumn()
        Me.Width = New System.Data.DataColumn()
        Me.DistanceLeft = New System.Data.DataColumn()
        Me.DistanceRight = New System.Data.DataColumn()
        Me.DistanceTop = New System.Data.DataColumn()
        Me.DistanceBottom = New System.Data.DataColumn()
        Me.ExternalPlacement = New System.Data.DataColumn()
        Me.ARTICLE_CODELETTER = New System.Data.DataColumn()
        Me.CableType = New System.Data.DataColumn()
        Me.OuterDiameter = New System.Data.DataColumn()
        Me.MinBendingRadius = New System.Data.DataColumn()
        Me.Copperfactor = New System.Data.DataColumn()
        Me.CableWeightPerMeter = New System.Data.DataColumn()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ArticleNumberDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductCodeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureFileNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Table_Article, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.CreateToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.TabIndex = 0
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportDataToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        resources.ApplyResources(Me.FileToolStripMenuItem, "FileToolStripMenuItem")
        '
        'ImportDataToolStripMenuItem
        '
        Me.ImportDataToolStripMenuItem.Name = "ImportDataToolStripMenuItem"
        resources.ApplyResources(Me.ImportDataToolStripMenuItem, "ImportDataToolStripMenuItem")
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        resources.ApplyResources(Me.ExitToolStripMenuItem, "ExitToolStripMenuItem")
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditTargetPathForMacroStorageToolStripMenuItem, Me.EditTargetPathForArticleDataStorageToolStripMenuItem, Me.LanguageToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        resources.ApplyResources(Me.SettingsToolStripMenuItem, "SettingsToolStripMenuItem")
        '
        'EditTargetPathForMacroStorageToolStripMenuItem
        '
        Me.EditTargetPathForMacroStorageToolStripMenuItem.Name = "EditTargetPathForMacroStorageToolStripMenuItem"
        resources.ApplyResources(Me.EditTargetPathForMacroStorageToolStripMenuItem, "EditTargetPathForMacroStorageToolStripMenuItem")
        '
        'EditTargetPathForArticleDataStorageToolStripMenuItem
        '
        Me.EditTargetPathForArticleDataStorageToolStripMenuItem.Name = "EditTargetPathForArticleDataStorageToolStripMenuItem"
        resources.ApplyResources(Me.EditTargetPathForArticleDataStorageToolStripMenuItem, "EditTargetPathForArticleDataStorageToolStripMenuItem")
        '
        'LanguageToolStripMenuItem
        '
        Me.LanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglischToolStripMenuItem, Me.DeutschToolStripMenuItem, Me.AutoDetectToolStripMenuItem})
        Me.LanguageToolStripMenuItem.Name = "LanguageToolStripMenuItem"
        resources.ApplyResources(Me.LanguageToolStripMenuItem, "LanguageToolStripMenuItem")
        '
        'EnglischToolStripMenuItem
        '
        Me.EnglischToolStripMenuItem.Name = "EnglischToolStripMenuItem"
        resources.ApplyResources(Me.EnglischToolStripMenuItem, "EnglischToolStripMenuItem")
        '
        'DeutschToolStripMenuItem
        '
        Me.DeutschToolStripMenuItem.Name = "DeutschToolStripMenuItem"
        resources.ApplyResources(Me.DeutschToolStripMenuItem, "DeutschToolStripMenuItem")
        '
        'AutoDetectToolStripMenuItem
        '
        Me.AutoDetectToolStripMenuItem.Name = "AutoDetectToolStripMenuItem"
        resources.ApplyResources(Me.AutoDetectToolStripMenuItem, "AutoDetectToolStripMenuItem")
        '
        'CreateToolStripMenuItem
        '
        Me.CreateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateArticleDataToolStripMenuItem, Me.CreateMacroDataToolStripMenuItem, Me.ClearSelectionToolStripMenuItem, Me.CreateAllMacrosAndDataToolStripMenuItem})
        Me.CreateToolStripMenuItem.Name = "CreateToolStripMenuItem"
        resources.ApplyResources(Me.CreateToolStripMenuItem, "CreateToolStripMenuItem")
        '
        'CreateArticleDataToolStripMenuItem
        '
        Me.CreateArticleDataToolStripMenuItem.Name = "CreateArticleDataToolStripMenuItem"
        resources.ApplyResources(Me.CreateArticleDataToolStripMenuItem, "CreateArticleDataToolStripMenuItem")
        '
        'CreateMacroDataToolStripMenuItem
        '
        Me.CreateMacroDataToolStripMenuItem.Name = "CreateMacroDataToolStripMenuItem"
        resources.ApplyResources(Me.CreateMacroDataToolStripMenuItem, "CreateMacroDataToolStripMenuItem")
        '
        'ClearSelectionToolStripMenuItem
        '
        Me.ClearSelectionToolStripMenuItem.Name = "ClearSelectionToolStripMenuItem"
        resources.ApplyResources(Me.ClearSelectionToolStripMenuItem, "ClearSelectionToolStripMenuItem")
        '
        'CreateAllMacrosAndDataToolStripMenuItem
        '
        Me.CreateAllMacrosAndDataToolStripMenuItem.Name = "CreateAllMacrosAndDataToolStripMenuItem"
        resources.ApplyResources(Me.CreateAllMacrosAndDataToolStripMenuItem, "CreateAllMacrosAndDataToolStripMenuItem")
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem1, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        resources.ApplyResources(Me.HelpToolStripMenuItem, "HelpToolStripMenuItem")
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        resources.ApplyResources(Me.HelpToolStripMenuItem1, "HelpToolStripMenuItem1")
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        resources.ApplyResources(Me.AboutToolStripMenuItem, "AboutToolStripMenuItem")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_CreateArticleData, Me.ToolStripButton_CreateMacroData, Me.ToolStripSeparator1, Me.ToolStripButton_ClearSelection, Me.ToolStripButton_Help})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.TabIndex = 1
        '
        'ToolStripButton_CreateArticleData
        '
        Me.ToolStripButton_CreateArticleData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_CreateArticleData.Name = "ToolStripButton_CreateArticleData"
        resources.ApplyResources(Me.ToolStripButton_CreateArticleData, "ToolStripButton_CreateArticleData")
        '
        'ToolStripButton_CreateMacroData
        '
        Me.ToolStripButton_CreateMacroData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_CreateMacroData.Name = "ToolStripButton_CreateMacroData"
        resources.ApplyResources(Me.ToolStripButton_CreateMacroData, "ToolStripButton_CreateMacroData")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripButton_ClearSelection
        '
        Me.ToolStripButton_ClearSelection.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_ClearSelection.Name = "ToolStripButton_ClearSelection"
        resources.ApplyResources(Me.ToolStripButton_ClearSelection, "ToolStripButton_ClearSelection")
        '
        'ToolStripButton_Help
        '
        Me.ToolStripButton_Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        resources.ApplyResources(Me.ToolStripButton_Help, "ToolStripButton_Help")
        '
        'ImageList_MenuImages
        '
        Me.ImageList_MenuImages.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList_MenuImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList_MenuImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripProgressBar1})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.TabIndex = 6
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(200, 16)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox_ArticleNumber)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 380)
        Me.GroupBox1.TabIndex = 2
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        '
        'TextBox_ArticleNumber
        '
        Me.TextBox_ArticleNumber.AllowDrop = True
        Me.TextBox_ArticleNumber.Multiline = True
        Me.TextBox_ArticleNumber.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_ArticleNumber.Location = New System.Drawing.Point(6, 20)
        Me.TextBox_ArticleNumber.Name = "TextBox_ArticleNumber"
        Me.TextBox_ArticleNumber.Size = New System.Drawing.Size(288, 318)
        Me.TextBox_ArticleNumber.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 344)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(288, 28)
        Me.Button1.TabIndex = 1
        resources.ApplyResources(Me.Button1, "Button1")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label_TargetPathMacros)
        Me.GroupBox2.Controls.Add(Me.Label_PathMacro)
        Me.GroupBox2.Controls.Add(Me.Button_FolderMacroStorage)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label_PathArticles)
        Me.GroupBox2.Controls.Add(Me.Button_FolderArticlesStorage)
        Me.GroupBox2.Location = New System.Drawing.Point(318, 56)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(570, 96)
        Me.GroupBox2.TabIndex = 3
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        '
        'Label_TargetPathMacros
        '
        Me.Label_TargetPathMacros.Location = New System.Drawing.Point(6, 28)
        Me.Label_TargetPathMacros.Name = "Label_TargetPathMacros"
        Me.Label_TargetPathMacros.Size = New System.Drawing.Size(100, 17)
        Me.Label_TargetPathMacros.TabIndex = 0
        resources.ApplyResources(Me.Label_TargetPathMacros, "Label_TargetPathMacros")
        '
        'Label_PathMacro
        '
        Me.Label_PathMacro.Text = "C:\Users\Public\EPLAN\Data\Macros"
        Me.Label_PathMacro.Location = New System.Drawing.Point(110, 28)
        Me.Label_PathMacro.Name = "Label_PathMacro"
        Me.Label_PathMacro.Size = New System.Drawing.Size(410, 17)
        Me.Label_PathMacro.TabIndex = 1
        '
        'Button_FolderMacroStorage
        '
        Me.Button_FolderMacroStorage.Location = New System.Drawing.Point(526, 22)
        Me.Button_FolderMacroStorage.Name = "Button_FolderMacroStorage"
        Me.Button_FolderMacroStorage.Size = New System.Drawing.Size(36, 28)
        Me.Button_FolderMacroStorage.TabIndex = 2
        resources.ApplyResources(Me.Button_FolderMacroStorage, "Button_FolderMacroStorage")
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 17)
        Me.Label1.TabIndex = 3
        resources.ApplyResources(Me.Label1, "Label1")
        '
        'Label_PathArticles
        '
        Me.Label_PathArticles.Text = "C:\Users\Public\EPLAN\Data\Library_0150"
        Me.Label_PathArticles.Location = New System.Drawing.Point(110, 62)
        Me.Label_PathArticles.Name = "Label_PathArticles"
        Me.Label_PathArticles.Size = New System.Drawing.Size(410, 17)
        Me.Label_PathArticles.TabIndex = 4
        '
        'Button_FolderArticlesStorage
        '
        Me.Button_FolderArticlesStorage.Location = New System.Drawing.Point(526, 56)
        Me.Button_FolderArticlesStorage.Name = "Button_FolderArticlesStorage"
        Me.Button_FolderArticlesStorage.Size = New System.Drawing.Size(36, 28)
        Me.Button_FolderArticlesStorage.TabIndex = 5
        resources.ApplyResources(Me.Button_FolderArticlesStorage, "Button_FolderArticlesStorage")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button_CreateArticleData)
        Me.GroupBox3.Controls.Add(Me.Button_CreateMacro)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Location = New System.Drawing.Point(318, 158)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(570, 64)
        Me.GroupBox3.TabIndex = 4
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        '
        'Button_CreateArticleData
        '
        Me.Button_CreateArticleData.Location = New System.Drawing.Point(6, 24)
        Me.Button_CreateArticleData.Name = "Button_CreateArticleData"
        Me.Button_CreateArticleData.Size = New System.Drawing.Size(180, 28)
        Me.Button_CreateArticleData.TabIndex = 0
        resources.ApplyResources(Me.Button_CreateArticleData, "Button_CreateArticleData")
        '
        'Button_CreateMacro
        '
        Me.Button_CreateMacro.Location = New System.Drawing.Point(192, 24)
        Me.Button_CreateMacro.Name = "Button_CreateMacro"
        Me.Button_CreateMacro.Size = New System.Drawing.Size(180, 28)
        Me.Button_CreateMacro.TabIndex = 1
        resources.ApplyResources(Me.Button_CreateMacro, "Button_CreateMacro")
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(378, 24)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(184, 28)
        Me.Button2.TabIndex = 2
        resources.ApplyResources(Me.Button2, "Button2")
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.DataGridView1)
        Me.Panel1.Controls.Add(Me.BindingNavigator1)
        Me.Panel1.Location = New System.Drawing.Point(318, 228)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(570, 208)
        Me.Panel1.TabIndex = 5
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.BindingSource = Me.BindingSource1
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem})
        Me.BindingNavigator1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BindingNavigator1.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BindingNavigator1.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BindingNavigator1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Me.BindingNavigatorPositionItem
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.Text = "|<"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.Text = "<"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Text = "/ {0}"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.Text = ">"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.Text = ">|"
        '
        'BindingSource1
        '
        Me.BindingSource1.DataSource = Me.DataBase
        Me.BindingSource1.DataMember = "Table_Article"
        '
        'DataBase
        '
        Me.DataBase.DataSetName = "DataBase"
        Me.DataBase.Tables.AddRange(New System.Data.DataTable() {Me.Table_Article})
        '
        'Table_Article
        '
        Me.Table_Article.Columns.AddRange(New System.Data.DataColumn() {Me.Number, Me.ArticleNumber, Me.WireCrossSection, Me.ConnectorType, Me.PictureFileName, Me.ProductCode, Me.Voltage, Me.VoltageType, Me.MaxCurrent, Me.Mass, Me.Info_de_DE, Me.Info_en_US, Me.TreeStructure, Me.CableLength, Me.WireCount, Me.PowerDissipation, Me.UL_Filenumber, Me.Height, Me.Depth, Me.Width, Me.DistanceLeft, Me.DistanceRight, Me.DistanceTop, Me.DistanceBottom, Me.ExternalPlacement, Me.ARTICLE_CODELETTER, Me.CableType, Me.OuterDiameter, Me.MinBendingRadius, Me.Copperfactor, Me.CableWeightPerMeter, Me.DataColumn1})
        Me.Table_Article.TableName = "Table_Article"
        '
        'Number
        '
        Me.Number.AutoIncrement = True
        Me.Number.ColumnName = "Number"
        Me.Number.DataType = GetType(Integer)
        '
        'ArticleNumber
        '
        Me.ArticleNumber.ColumnName = "ArticleNumber"
        '
        'WireCrossSection
        '
        Me.WireCrossSection.ColumnName = "WireCrossSection"
        '
        'ConnectorType
        '
        Me.ConnectorType.ColumnName = "ConnectorType"
        '
        'PictureFileName
        '
        Me.PictureFileName.ColumnName = "PictureFileName"
        '
        'ProductCode
        '
        Me.ProductCode.ColumnName = "ProductCode"
        '
        'Voltage
        '
        Me.Voltage.ColumnName = "Voltage"
        '
        'VoltageType
        '
        Me.VoltageType.ColumnName = "VoltageType"
        '
        'MaxCurrent
        '
        Me.MaxCurrent.ColumnName = "MaxCurrent"
        '
        'Mass
        '
        Me.Mass.ColumnName = "Mass"
        '
        'Info_de_DE
        '
        Me.Info_de_DE.ColumnName = "Info_de_DE"
        '
        'Info_en_US
        '
        Me.Info_en_US.ColumnName = "Info_en_US"
        '
        'TreeStructure
        '
        Me.TreeStructure.ColumnName = "TreeStructure"
        '
        'CableLength
        '
        Me.CableLength.ColumnName = "CableLength"
        '
        'WireCount
        '
        Me.WireCount.ColumnName = "WireCount"
        '
        'PowerDissipation
        '
        Me.PowerDissipation.ColumnName = "PowerDissipation"
        '
        'UL_Filenumber
        '
        Me.UL_Filenumber.ColumnName = "UL_Filenumber"
        '
        'Height
        '
        Me.Height.ColumnName = "Height"
        '
        'Depth
        '
        Me.Depth.ColumnName = "Depth"
        '
        'Width
        '
        Me.Width.ColumnName = "Width"
        '
        'DistanceLeft
        '
        Me.DistanceLeft.ColumnName = "DistanceLeft"
        '
        'DistanceRight
        '
        Me.DistanceRight.ColumnName = "DistanceRight"
        '
        'DistanceTop
        '
        Me.DistanceTop.ColumnName = "DistanceTop"
        '
        'DistanceBottom
        '
        Me.DistanceBottom.ColumnName = "DistanceBottom"
        '
        'ExternalPlacement
        '
        Me.ExternalPlacement.ColumnName = "ExternalPlacement"
        '
        'ARTICLE_CODELETTER
        '
        Me.ARTICLE_CODELETTER.ColumnName = "ARTICLE_CODELETTER"
        '
        'CableType
        '
        Me.CableType.ColumnName = "CableType"
        '
        'OuterDiameter
        '
        Me.OuterDiameter.ColumnName = "OuterDiameter"
        '
        'MinBendingRadius
        '
        Me.MinBendingRadius.ColumnName = "MinBendingRadius"
        '
        'Copperfactor
        '
        Me.Copperfactor.ColumnName = "Copperfactor"
        '
        'CableWeightPerMeter
        '
        Me.CableWeightPerMeter.ColumnName = "CableWeightPerMeter"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "ProductGroupe"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ArticleNumberDataGridViewTextBoxColumn, Me.ProductCodeDataGridViewTextBoxColumn, Me.PictureFileNameDataGridViewTextBoxColumn, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        Me.DataGridView1.DataSource = Me.BindingSource1
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.TabIndex = 1
        '
        'ArticleNumberDataGridViewTextBoxColumn
        '
        Me.ArticleNumberDataGridViewTextBoxColumn.DataPropertyName = "ArticleNumber"
        Me.ArticleNumberDataGridViewTextBoxColumn.Name = "ArticleNumberDataGridViewTextBoxColumn"
        Me.ArticleNumberDataGridViewTextBoxColumn.ReadOnly = True
        resources.ApplyResources(Me.ArticleNumberDataGridViewTextBoxColumn, "ArticleNumberDataGridViewTextBoxColumn")
        '
        'ProductCodeDataGridViewTextBoxColumn
        '
        Me.ProductCodeDataGridViewTextBoxColumn.DataPropertyName = "ProductCode"
        Me.ProductCodeDataGridViewTextBoxColumn.Name = "ProductCodeDataGridViewTextBoxColumn"
        Me.ProductCodeDataGridViewTextBoxColumn.ReadOnly = True
        resources.ApplyResources(Me.ProductCodeDataGridViewTextBoxColumn, "ProductCodeDataGridViewTextBoxColumn")
        '
        'PictureFileNameDataGridViewTextBoxColumn
        '
        Me.PictureFileNameDataGridViewTextBoxColumn.DataPropertyName = "PictureFileName"
        Me.PictureFileNameDataGridViewTextBoxColumn.Name = "PictureFileNameDataGridViewTextBoxColumn"
        Me.PictureFileNameDataGridViewTextBoxColumn.ReadOnly = True
        resources.ApplyResources(Me.PictureFileNameDataGridViewTextBoxColumn, "PictureFileNameDataGridViewTextBoxColumn")
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Info_en_US"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Info_de_DE"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "TreeStructure"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 470)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        resources.ApplyResources(Me, "$this")
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.Table_Article, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class