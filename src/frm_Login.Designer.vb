Partial Class frm_Login
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Login))
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.SmallImageList = New System.Windows.Forms.ImageList(Me._components)
        Me.StatusBar = New DevComponents.DotNetBar.Metro.MetroStatusBar()
        Me.StatusLabel = New DevComponents.DotNetBar.LabelItem()
        Me.LoginProgress = New DevComponents.DotNetBar.ProgressBarItem()
        Me.LargeImageList = New System.Windows.Forms.ImageList(Me._components)
        Me.LoginWorker = New System.ComponentModel.BackgroundWorker()
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me._components)
        Me.MainPanel = New DevComponents.DotNetBar.PanelEx()
        Me.LogoBox = New System.Windows.Forms.PictureBox()
        Me.ItemListView = New ComponentOwl.BetterListView.BetterListView()
        Me.StatusSymbol = New DevComponents.DotNetBar.Controls.SymbolBox()
        Me.ButtonPanel = New DevComponents.DotNetBar.PanelEx()
        Me.ConnectButton = New DevComponents.DotNetBar.ButtonX()
        Me.HelpMenuItem = New DevComponents.DotNetBar.ButtonItem()
        Me.AboutMenuItem = New DevComponents.DotNetBar.ButtonItem()
        Me.LoginButton = New DevComponents.DotNetBar.ButtonX()
        Me.ToggleSymbol = New DevComponents.DotNetBar.Controls.SymbolBox()
        Me.FourthSeparator = New DevComponents.DotNetBar.Controls.Line()
        Me.ThirdSeparator = New DevComponents.DotNetBar.Controls.Line()
        Me.SecondSeparator = New DevComponents.DotNetBar.Controls.Line()
        Me.FirstSeparator = New DevComponents.DotNetBar.Controls.Line()
        Me.PortSymbol = New DevComponents.DotNetBar.Controls.SymbolBox()
        Me.ServerSymbol = New DevComponents.DotNetBar.Controls.SymbolBox()
        Me.PasswordSymbol = New DevComponents.DotNetBar.Controls.SymbolBox()
        Me.UsernameSymbol = New DevComponents.DotNetBar.Controls.SymbolBox()
        Me.PasswordTextBox = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.UsernameTextBox = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.ServerTextBox = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.AccountNameTextBox = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.FormPanel = New DevComponents.DotNetBar.PanelEx()
        Me.ConnectSymbol = New DevComponents.DotNetBar.Controls.SymbolBox()
        Me.MessageLabel = New DevComponents.DotNetBar.LabelX()
        Me.MainPanel.SuspendLayout()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemListView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ButtonPanel.SuspendLayout()
        Me.FormPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenu
        '
        Me.ContextMenu.Name = "ContextMenu"
        Me.ContextMenu.Size = New System.Drawing.Size(61, 4)
        '
        'SmallImageList
        '
        Me.SmallImageList.ImageStream = CType(resources.GetObject("SmallImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.SmallImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.SmallImageList.Images.SetKeyName(0, "Folder.png")
        Me.SmallImageList.Images.SetKeyName(1, "Film.png")
        Me.SmallImageList.Images.SetKeyName(2, "FolderSeries.png")
        '
        'StatusBar
        '
        '
        '
        '
        Me.StatusBar.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.StatusBar.BackgroundStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.StatusBar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.StatusBar.ContainerControlProcessDialogKey = True
        Me.StatusBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusBar.DragDropSupport = True
        Me.StatusBar.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusBar.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.StatusLabel, Me.LoginProgress})
        Me.StatusBar.LicenseKey = "YOUR_LICENSE_KEY"
        Me.StatusBar.Location = New System.Drawing.Point(455, 556)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(841, 20)
        Me.StatusBar.TabIndex = 7
        Me.StatusBar.Text = "StreamDesk Gestion Locale"
        '
        'StatusLabel
        '
        Me.StatusLabel.Font = New System.Drawing.Font("Segoe UI", 8.775!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Symbol = ""
        Me.StatusLabel.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.StatusLabel.Text = ""
        '
        'LoginProgress
        '
        '
        '
        '
        Me.LoginProgress.BackStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LoginProgress.ChunkGradientAngle = 0.0!
        Me.LoginProgress.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.LoginProgress.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.LoginProgress.Name = "LoginProgress"
        Me.LoginProgress.Visible = False
        '
        'LargeImageList
        '
        Me.LargeImageList.ImageStream = CType(resources.GetObject("LargeImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.LargeImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.LargeImageList.Images.SetKeyName(0, "back.png")
        Me.LargeImageList.Images.SetKeyName(1, "forward.png")
        Me.LargeImageList.Images.SetKeyName(2, "down.png")
        Me.LargeImageList.Images.SetKeyName(3, "home.png")
        '
        'LoginWorker
        '
        Me.LoginWorker.WorkerReportsProgress = True
        Me.LoginWorker.WorkerSupportsCancellation = True
        '
        'MainPanel
        '
        Me.MainPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.MainPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.MainPanel.Controls.Add(Me.LogoBox)
        Me.MainPanel.Controls.Add(Me.ItemListView)
        Me.MainPanel.Controls.Add(Me.StatusSymbol)
        Me.MainPanel.Controls.Add(Me.ButtonPanel)
        Me.MainPanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(1189, 579)
        Me.MainPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.MainPanel.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.MainPanel.Style.BackColor2.Color = System.Drawing.Color.White
        Me.MainPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.MainPanel.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.MainPanel.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.MainPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.MainPanel.Style.GradientAngle = 90
        Me.MainPanel.TabIndex = 11
        '
        'LogoBox
        '
        Me.LogoBox.Image = CType(resources.GetObject("LogoBox.Image"), System.Drawing.Image)
        Me.LogoBox.Location = New System.Drawing.Point(533, 91)
        Me.LogoBox.Name = "LogoBox"
        Me.LogoBox.Size = New System.Drawing.Size(129, 128)
        Me.LogoBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoBox.TabIndex = 28
        Me.LogoBox.TabStop = False
        '
        'ItemListView
        '
        Me.ItemListView.AllowDrag = True
        Me.ItemListView.BackgroundImage = CType(resources.GetObject("ItemListView.BackgroundImage"), System.Drawing.Image)
        Me.ItemListView.BackgroundImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.ItemListView.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ItemListView.BackgroundImageOpacity = CType(64, Byte)
        Me.ItemListView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ItemListView.ContextMenuStrip = Me.ContextMenu
        Me.ItemListView.Font = New System.Drawing.Font("Segoe UI Semilight", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ItemListView.GridColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.ItemListView.HideSelectionMode = ComponentOwl.BetterListView.BetterListViewHideSelectionMode.KeepSelection
        Me.ItemListView.ScrollBarDisplayMode = ComponentOwl.BetterListView.BetterListViewScrollBarDisplayMode.AlwaysShowing
        Me.ItemListView.SmallImageList = Me.SmallImageList
        Me.ItemListView.ItemReorderMode = ComponentOwl.BetterListView.BetterListViewItemReorderMode.Enabled
        Me.ItemListView.Location = New System.Drawing.Point(0, 56)
        Me.ItemListView.LabelWrap = False
        Me.ItemListView.Name = "ItemListView"
        Me.ItemListView.Size = New System.Drawing.Size(1189, 523)
        Me.ItemListView.TabIndex = 21
        '
        'StatusSymbol
        '
        '
        '
        '
        Me.StatusSymbol.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.StatusSymbol.Location = New System.Drawing.Point(0, 0)
        Me.StatusSymbol.Name = "StatusSymbol"
        Me.StatusSymbol.Size = New System.Drawing.Size(56, 56)
        Me.StatusSymbol.Symbol = ""
        Me.StatusSymbol.SymbolColor = System.Drawing.Color.DimGray
        Me.StatusSymbol.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.StatusSymbol.TabIndex = 29
        Me.StatusSymbol.Text = ""
        '
        'ButtonPanel
        '
        Me.ButtonPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.ButtonPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonPanel.Controls.Add(Me.ConnectButton)
        Me.ButtonPanel.Controls.Add(Me.LoginButton)
        Me.ButtonPanel.Controls.Add(Me.ToggleSymbol)
        Me.ButtonPanel.Controls.Add(Me.FourthSeparator)
        Me.ButtonPanel.Controls.Add(Me.ThirdSeparator)
        Me.ButtonPanel.Controls.Add(Me.SecondSeparator)
        Me.ButtonPanel.Controls.Add(Me.FirstSeparator)
        Me.ButtonPanel.Controls.Add(Me.PortSymbol)
        Me.ButtonPanel.Controls.Add(Me.ServerSymbol)
        Me.ButtonPanel.Controls.Add(Me.PasswordSymbol)
        Me.ButtonPanel.Controls.Add(Me.UsernameSymbol)
        Me.ButtonPanel.Controls.Add(Me.PasswordTextBox)
        Me.ButtonPanel.Controls.Add(Me.UsernameTextBox)
        Me.ButtonPanel.Controls.Add(Me.ServerTextBox)
        Me.ButtonPanel.Controls.Add(Me.AccountNameTextBox)
        Me.ButtonPanel.Controls.Add(Me.FormPanel)
        Me.ButtonPanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.ButtonPanel.Location = New System.Drawing.Point(0, 0)
        Me.ButtonPanel.Name = "ButtonPanel"
        Me.ButtonPanel.Size = New System.Drawing.Size(1189, 56)
        Me.ButtonPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ButtonPanel.Style.BackColor1.Color = System.Drawing.Color.White
        Me.ButtonPanel.Style.BackColor2.Color = System.Drawing.Color.White
        Me.ButtonPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ButtonPanel.Style.BorderColor.Color = System.Drawing.Color.Silver
        Me.ButtonPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ButtonPanel.Style.GradientAngle = 90
        Me.ButtonPanel.TabIndex = 20
        '
        'ConnectButton
        '
        Me.ConnectButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ConnectButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ConnectButton.FocusCuesEnabled = False
        Me.ConnectButton.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ConnectButton.Location = New System.Drawing.Point(110, 0)
        Me.ConnectButton.Name = "ConnectButton"
        Me.ConnectButton.ShowSubItems = False
        Me.ConnectButton.Size = New System.Drawing.Size(122, 56)
        Me.ConnectButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.ConnectButton.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.HelpMenuItem, Me.AboutMenuItem})
        Me.ConnectButton.SubItemsExpandWidth = 14
        Me.ConnectButton.Symbol = ""
        Me.ConnectButton.SymbolColor = System.Drawing.Color.Gainsboro
        Me.ConnectButton.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.ConnectButton.SymbolSize = 16.0!
        Me.ConnectButton.TabIndex = 29
        Me.ConnectButton.Text = ""
        Me.ConnectButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Far
        Me.ConnectButton.TextColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer))
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Checked = True
        Me.HelpMenuItem.Name = "HelpMenuItem"
        Me.HelpMenuItem.ShowSubItems = False
        Me.HelpMenuItem.Symbol = ""
        Me.HelpMenuItem.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.HelpMenuItem.SymbolSize = 16.0!
        Me.HelpMenuItem.Text = ""
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Checked = True
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.ShowSubItems = False
        Me.AboutMenuItem.Symbol = ""
        Me.AboutMenuItem.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.AboutMenuItem.SymbolSize = 16.0!
        Me.AboutMenuItem.Text = ""
        '
        'LoginButton
        '
        Me.LoginButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.LoginButton.BackColor = System.Drawing.Color.DodgerBlue
        Me.LoginButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.LoginButton.DisabledImagesGrayScale = False
        Me.LoginButton.FocusCuesEnabled = False
        Me.LoginButton.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LoginButton.Location = New System.Drawing.Point(0, 0)
        Me.LoginButton.Name = "LoginButton"
        Me.LoginButton.Size = New System.Drawing.Size(110, 56)
        Me.LoginButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.LoginButton.Symbol = ""
        Me.LoginButton.SymbolSize = 16.0!
        Me.LoginButton.TabIndex = 28
        Me.LoginButton.Text = ""
        Me.LoginButton.TextColor = System.Drawing.Color.White
        '
        'ToggleSymbol
        '
        '
        '
        '
        Me.ToggleSymbol.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ToggleSymbol.Location = New System.Drawing.Point(55, 4)
        Me.ToggleSymbol.Name = "ToggleSymbol"
        Me.ToggleSymbol.Size = New System.Drawing.Size(48, 48)
        Me.ToggleSymbol.Symbol = ""
        Me.ToggleSymbol.SymbolColor = System.Drawing.Color.Silver
        Me.ToggleSymbol.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.ToggleSymbol.SymbolSize = 20.0!
        Me.ToggleSymbol.TabIndex = 27
        Me.ToggleSymbol.Text = ""
        '
        'FourthSeparator
        '
        Me.FourthSeparator.ForeColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.FourthSeparator.Location = New System.Drawing.Point(232, 4)
        Me.FourthSeparator.Name = "FourthSeparator"
        Me.FourthSeparator.Size = New System.Drawing.Size(1, 48)
        Me.FourthSeparator.TabIndex = 3
        Me.FourthSeparator.Text = "FourthSeparator"
        '
        'ThirdSeparator
        '
        Me.ThirdSeparator.ForeColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.ThirdSeparator.Location = New System.Drawing.Point(0, 55)
        Me.ThirdSeparator.Name = "ThirdSeparator"
        Me.ThirdSeparator.Size = New System.Drawing.Size(1189, 1)
        Me.ThirdSeparator.TabIndex = 2
        Me.ThirdSeparator.Text = "ThirdSeparator"
        '
        'SecondSeparator
        '
        Me.SecondSeparator.ForeColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.SecondSeparator.Location = New System.Drawing.Point(0, 0)
        Me.SecondSeparator.Name = "SecondSeparator"
        Me.SecondSeparator.Size = New System.Drawing.Size(1189, 1)
        Me.SecondSeparator.TabIndex = 1
        Me.SecondSeparator.Text = "SecondSeparator"
        '
        'FirstSeparator
        '
        Me.FirstSeparator.ForeColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.FirstSeparator.Location = New System.Drawing.Point(231, 4)
        Me.FirstSeparator.Name = "FirstSeparator"
        Me.FirstSeparator.Size = New System.Drawing.Size(1, 48)
        Me.FirstSeparator.TabIndex = 0
        Me.FirstSeparator.Text = "FirstSeparator"
        '
        'PortSymbol
        '
        '
        '
        '
        Me.PortSymbol.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PortSymbol.Location = New System.Drawing.Point(719, 0)
        Me.PortSymbol.Name = "PortSymbol"
        Me.PortSymbol.Size = New System.Drawing.Size(56, 56)
        Me.PortSymbol.Symbol = ""
        Me.PortSymbol.SymbolColor = System.Drawing.Color.DimGray
        Me.PortSymbol.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.PortSymbol.SymbolSize = 20.0!
        Me.PortSymbol.TabIndex = 29
        Me.PortSymbol.Text = "PortSymbol"
        '
        'ServerSymbol
        '
        '
        '
        '
        Me.ServerSymbol.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ServerSymbol.Location = New System.Drawing.Point(776, 4)
        Me.ServerSymbol.Name = "ServerSymbol"
        Me.ServerSymbol.Size = New System.Drawing.Size(47, 48)
        Me.ServerSymbol.Symbol = ""
        Me.ServerSymbol.SymbolColor = System.Drawing.Color.DimGray
        Me.ServerSymbol.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.ServerSymbol.SymbolSize = 20.0!
        Me.ServerSymbol.TabIndex = 27
        Me.ServerSymbol.Text = "ServerSymbol"
        '
        'PasswordSymbol
        '
        '
        '
        '
        Me.PasswordSymbol.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PasswordSymbol.Location = New System.Drawing.Point(775, 4)
        Me.PasswordSymbol.Name = "PasswordSymbol"
        Me.PasswordSymbol.Size = New System.Drawing.Size(48, 48)
        Me.PasswordSymbol.Symbol = ""
        Me.PasswordSymbol.SymbolColor = System.Drawing.Color.DimGray
        Me.PasswordSymbol.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.PasswordSymbol.SymbolSize = 20.0!
        Me.PasswordSymbol.TabIndex = 27
        Me.PasswordSymbol.Text = "PasswordSymbol"
        '
        'UsernameSymbol
        '
        '
        '
        '
        Me.UsernameSymbol.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.UsernameSymbol.Location = New System.Drawing.Point(20, 20)
        Me.UsernameSymbol.Name = "UsernameSymbol"
        Me.UsernameSymbol.Size = New System.Drawing.Size(48, 48)
        Me.UsernameSymbol.Symbol = ""
        Me.UsernameSymbol.SymbolColor = System.Drawing.Color.DimGray
        Me.UsernameSymbol.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.UsernameSymbol.SymbolSize = 20.0!
        Me.UsernameSymbol.TabIndex = 26
        Me.UsernameSymbol.Text = "UsernameSymbol"
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.PasswordTextBox.Border.BackColor = System.Drawing.Color.White
        Me.PasswordTextBox.Border.Class = "TextBoxBorder"
        Me.PasswordTextBox.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PasswordTextBox.DisabledBackColor = System.Drawing.Color.White
        Me.PasswordTextBox.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.PasswordTextBox.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PasswordTextBox.ForeColor = System.Drawing.Color.Black
        Me.PasswordTextBox.Location = New System.Drawing.Point(352, 0)
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.PreventEnterBeep = True
        Me.PasswordTextBox.Size = New System.Drawing.Size(89, 56)
        Me.PasswordTextBox.TabIndex = 29
        Me.PasswordTextBox.UseSystemPasswordChar = True
        Me.PasswordTextBox.WatermarkColor = System.Drawing.Color.Gray
        Me.PasswordTextBox.WordWrap = False
        '
        'UsernameTextBox
        '
        Me.UsernameTextBox.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.UsernameTextBox.Border.BackColor = System.Drawing.Color.White
        Me.UsernameTextBox.Border.Class = "TextBoxBorder"
        Me.UsernameTextBox.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.UsernameTextBox.DisabledBackColor = System.Drawing.Color.White
        Me.UsernameTextBox.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.UsernameTextBox.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UsernameTextBox.ForeColor = System.Drawing.Color.Black
        Me.UsernameTextBox.Location = New System.Drawing.Point(441, 0)
        Me.UsernameTextBox.Name = "UsernameTextBox"
        Me.UsernameTextBox.PreventEnterBeep = True
        Me.UsernameTextBox.Size = New System.Drawing.Size(188, 56)
        Me.UsernameTextBox.TabIndex = 29
        Me.UsernameTextBox.WatermarkColor = System.Drawing.Color.Gray
        Me.UsernameTextBox.WordWrap = False
        '
        'ServerTextBox
        '
        Me.ServerTextBox.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.ServerTextBox.Border.BackColor = System.Drawing.Color.White
        Me.ServerTextBox.Border.Class = "TextBoxBorder"
        Me.ServerTextBox.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ServerTextBox.DisabledBackColor = System.Drawing.Color.White
        Me.ServerTextBox.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.ServerTextBox.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ServerTextBox.ForeColor = System.Drawing.Color.Black
        Me.ServerTextBox.Location = New System.Drawing.Point(0, 0)
        Me.ServerTextBox.Name = "ServerTextBox"
        Me.ServerTextBox.PreventEnterBeep = True
        Me.ServerTextBox.Size = New System.Drawing.Size(352, 56)
        Me.ServerTextBox.TabIndex = 29
        Me.ServerTextBox.WatermarkColor = System.Drawing.Color.Gray
        Me.ServerTextBox.WordWrap = False
        '
        'AccountNameTextBox
        '
        Me.AccountNameTextBox.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.AccountNameTextBox.Border.BackColor = System.Drawing.Color.White
        Me.AccountNameTextBox.Border.Class = "TextBoxBorder"
        Me.AccountNameTextBox.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.AccountNameTextBox.DisabledBackColor = System.Drawing.Color.White
        Me.AccountNameTextBox.DisabledForeColor = System.Drawing.Color.DarkGray
        Me.AccountNameTextBox.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.AccountNameTextBox.ForeColor = System.Drawing.Color.Black
        Me.AccountNameTextBox.Location = New System.Drawing.Point(629, 0)
        Me.AccountNameTextBox.Name = "AccountNameTextBox"
        Me.AccountNameTextBox.PreventEnterBeep = True
        Me.AccountNameTextBox.Size = New System.Drawing.Size(90, 56)
        Me.AccountNameTextBox.TabIndex = 29
        Me.AccountNameTextBox.WatermarkColor = System.Drawing.Color.Gray
        Me.AccountNameTextBox.WordWrap = False
        '
        'FormPanel
        '
        Me.FormPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.FormPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.FormPanel.Controls.Add(Me.ConnectSymbol)
        Me.FormPanel.Controls.Add(Me.MessageLabel)
        Me.FormPanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.FormPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.FormPanel.Location = New System.Drawing.Point(0, 0)
        Me.FormPanel.Name = "FormPanel"
        Me.FormPanel.Size = New System.Drawing.Size(1189, 56)
        Me.FormPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.FormPanel.Style.BackColor1.Color = System.Drawing.Color.Gray
        Me.FormPanel.Style.BackColor2.Color = System.Drawing.Color.WhiteSmoke
        Me.FormPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.FormPanel.Style.BorderColor.Color = System.Drawing.Color.LightGray
        Me.FormPanel.Style.BorderWidth = 1
        Me.FormPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.FormPanel.Style.GradientAngle = 90
        Me.FormPanel.TabIndex = 20
        '
        'ConnectSymbol
        '
        '
        '
        '
        Me.ConnectSymbol.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ConnectSymbol.Location = New System.Drawing.Point(12, 12)
        Me.ConnectSymbol.Name = "ConnectSymbol"
        Me.ConnectSymbol.Size = New System.Drawing.Size(32, 32)
        Me.ConnectSymbol.Symbol = ""
        Me.ConnectSymbol.SymbolColor = System.Drawing.Color.White
        Me.ConnectSymbol.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.ConnectSymbol.TabIndex = 0
        Me.ConnectSymbol.Text = ""
        Me.ConnectSymbol.Visible = False
        '
        'MessageLabel
        '
        '
        '
        '
        Me.MessageLabel.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MessageLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.Color.White
        Me.MessageLabel.Location = New System.Drawing.Point(50, 12)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(300, 32)
        Me.MessageLabel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.MessageLabel.Symbol = ""
        Me.MessageLabel.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.MessageLabel.SymbolSize = 14.0!
        Me.MessageLabel.TabIndex = 1
        Me.MessageLabel.Text = ""
        '
        'frm_Login
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1189, 579)
        Me.Controls.Add(Me.MainPanel)
        Me.Controls.Add(Me.StatusBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frm_Login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Connexion"
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemListView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ButtonPanel.ResumeLayout(False)
        Me.FormPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
