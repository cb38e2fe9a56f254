Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Override1 As Infragistics.Win.UltraWinTree.Override = New Infragistics.Win.UltraWinTree.Override()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup11 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup22 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar2")
        Dim ExitOptions As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ExitOptions")
        Dim Logout As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Logout")
        Dim [Exit] As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ExitOptions1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ExitOptions")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Logout1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Logout")
        Dim Exit1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim panFunctionName As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim pasUser As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim panRoute As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim panKey As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim panLastTime As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraFormManager1 = New Infragistics.Win.UltraWinForm.UltraFormManager(Me.components)
        Me.UltraPanel1 = New Infragistics.Win.Misc.UltraPanel()
        Me.UltraExplorerBar3 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mitMenuKey = New System.Windows.Forms.ToolStripMenuItem()
        Me.mitMenuKey_NewWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mitMenuAddFavourite = New System.Windows.Forms.ToolStripMenuItem()
        Me.mitMenuDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mitMenuGroupAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mitMenuGroupDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mitMenuGroupRename = New System.Windows.Forms.ToolStripMenuItem()
        Me.UltraPanel2 = New Infragistics.Win.Misc.UltraPanel()
        Me.lblMenuItem_Disable = New System.Windows.Forms.Label()
        Me.adfFunctionFlow = New Lassalle.Flow.AddFlow()
        Me.picReturn = New System.Windows.Forms.PictureBox()
        Me.tvwFunctionMenu = New Infragistics.Win.UltraWinTree.UltraTree()
        Me.pnlFunctionFlow = New Infragistics.Win.Misc.UltraPanel()
        Me.pnlLeft = New Infragistics.Win.Misc.UltraPanel()
        Me.uebFunctionMenu = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlSearch = New Infragistics.Win.Misc.UltraPanel()
        Me.cboSearch = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.picBack = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.uebFunctionItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.pnlMenu = New Infragistics.Win.Misc.UltraPanel()
        Me.btnFunctionMenu = New Infragistics.Win.Misc.UltraButton()
        Me.btnFunctionFlow = New Infragistics.Win.Misc.UltraButton()
        Me.btnFunctionMemory = New Infragistics.Win.Misc.UltraButton()
        Me.pnlMenu_Right = New Infragistics.Win.Misc.UltraPanel()
        Me.lblShortcut = New Infragistics.Win.Misc.UltraLabel()
        Me.txtHotKey = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cboLanguageMode = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraToolbarsManager2 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.pnlTitle_Btn = New Infragistics.Win.Misc.UltraPanel()
        Me._ClientArea_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ClientArea_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ClientArea_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ClientArea_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.pnlTitle = New Infragistics.Win.Misc.UltraPanel()
        Me.lblEnvironment = New Infragistics.Win.Misc.UltraLabel()
        Me.lblUser = New Infragistics.Win.Misc.UltraLabel()
        Me._frmMain_UltraFormManager_Dock_Area_Left = New Infragistics.Win.UltraWinForm.UltraFormDockArea()
        Me._frmMain_UltraFormManager_Dock_Area_Right = New Infragistics.Win.UltraWinForm.UltraFormDockArea()
        Me._frmMain_UltraFormManager_Dock_Area_Top = New Infragistics.Win.UltraWinForm.UltraFormDockArea()
        Me._frmMain_UltraFormManager_Dock_Area_Bottom = New Infragistics.Win.UltraWinForm.UltraFormDockArea()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrIdle = New System.Windows.Forms.Timer(Me.components)
        Me.tmrRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.UltraStatusBar1 = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        Me.utmFunction = New Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager(Me.components)
        Me.UltraSplitter3 = New Infragistics.Win.Misc.UltraSplitter()
        Me.UltraSplitter1 = New Infragistics.Win.Misc.UltraSplitter()
        Me.UltraFlowLayoutManager1 = New Infragistics.Win.Misc.UltraFlowLayoutManager(Me.components)
        Me.UltraFlowLayoutManager2 = New Infragistics.Win.Misc.UltraFlowLayoutManager(Me.components)
        Me.btnHome = New Infragistics.Win.Misc.UltraButton()
        Me.lblTitle1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTitle2 = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlDivider = New Infragistics.Win.Misc.UltraPanel()
        Me.uebFunctionFlow = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.pnlStart = New Infragistics.Win.Misc.UltraPanel()
        Me.picBackground = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.pnlLogo = New Infragistics.Win.Misc.UltraPanel()
        Me.lblLogo1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLogo2 = New Infragistics.Win.Misc.UltraLabel()
        Me.uebFunctionMemory = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        CType(Me.UltraFormManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraPanel1.ClientArea.SuspendLayout()
        Me.UltraPanel1.SuspendLayout()
        CType(Me.UltraExplorerBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsMenu.SuspendLayout()
        Me.UltraPanel2.ClientArea.SuspendLayout()
        Me.UltraPanel2.SuspendLayout()
        CType(Me.picReturn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tvwFunctionMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFunctionFlow.SuspendLayout()
        Me.pnlLeft.ClientArea.SuspendLayout()
        Me.pnlLeft.SuspendLayout()
        CType(Me.uebFunctionMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlSearch.ClientArea.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        CType(Me.cboSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uebFunctionItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMenu.ClientArea.SuspendLayout()
        Me.pnlMenu.SuspendLayout()
        Me.pnlMenu_Right.ClientArea.SuspendLayout()
        Me.pnlMenu_Right.SuspendLayout()
        CType(Me.txtHotKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboLanguageMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTitle_Btn.ClientArea.SuspendLayout()
        Me.pnlTitle_Btn.SuspendLayout()
        Me.pnlTitle.ClientArea.SuspendLayout()
        Me.pnlTitle.SuspendLayout()
        CType(Me.UltraStatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utmFunction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraFlowLayoutManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraFlowLayoutManager2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDivider.SuspendLayout()
        CType(Me.uebFunctionFlow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStart.ClientArea.SuspendLayout()
        Me.pnlStart.SuspendLayout()
        Me.pnlLogo.ClientArea.SuspendLayout()
        Me.pnlLogo.SuspendLayout()
        CType(Me.uebFunctionMemory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraFormManager1
        '
        Me.UltraFormManager1.Form = Me
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(239, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.TextHAlignAsString = "Left"
        Me.UltraFormManager1.FormStyleSettings.CaptionAreaAppearance = Appearance1
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.UltraFormManager1.FormStyleSettings.DefaultCaptionButtonsAppearances.DefaultButtonAppearances.Appearance = Appearance2
        Me.UltraFormManager1.FormStyleSettings.Style = CType(9, Infragistics.Win.UltraWinForm.UltraFormStyle)
        Me.UltraFormManager1.StyleSetName = "MainForm"
        '
        'UltraPanel1
        '
        '
        'UltraPanel1.ClientArea
        '
        Me.UltraPanel1.ClientArea.Controls.Add(Me.UltraExplorerBar3)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.UltraPanel2)
        Me.UltraPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.UltraPanel1.Location = New System.Drawing.Point(1049, 72)
        Me.UltraPanel1.Name = "UltraPanel1"
        Me.UltraPanel1.Size = New System.Drawing.Size(200, 594)
        Me.UltraPanel1.TabIndex = 39
        Me.UltraPanel1.Visible = False
        '
        'UltraExplorerBar3
        '
        Me.UltraExplorerBar3.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.UltraExplorerBar3.ContextMenuStrip = Me.cmsMenu
        Me.UltraExplorerBar3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExplorerBar3.Font = New System.Drawing.Font("Arial", 12.0!)
        UltraExplorerBarGroup1.Text = "MyFavorite"
        UltraExplorerBarGroup2.Text = "New Group"
        Me.UltraExplorerBar3.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1, UltraExplorerBarGroup2})
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.White
        Me.UltraExplorerBar3.GroupSettings.AppearancesSmall.Appearance = Appearance3
        Me.UltraExplorerBar3.GroupSettings.HeaderVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar3.GroupSettings.Style = CType(2, Infragistics.Win.UltraWinExplorerBar.GroupStyle)
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.UltraExplorerBar3.ItemSettings.AppearancesSmall.HotTrackAppearance = Appearance4
        Me.UltraExplorerBar3.ItemSettings.HotTrackBorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.UltraExplorerBar3.ItemSettings.HotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraExplorerBar3.ItemSettings.HotTrackStyle = CType(3, Infragistics.Win.UltraWinExplorerBar.ItemHotTrackStyle)
        Me.UltraExplorerBar3.ItemSettings.ReserveImageSpace = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar3.ItemSettings.UseDefaultImage = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar3.Location = New System.Drawing.Point(0, 32)
        Me.UltraExplorerBar3.Name = "UltraExplorerBar3"
        Me.UltraExplorerBar3.SaveSettingsFormat = Infragistics.Win.SaveSettingsFormat.Xml
        Me.UltraExplorerBar3.ShowDefaultContextMenu = False
        Me.UltraExplorerBar3.Size = New System.Drawing.Size(200, 562)
        Me.UltraExplorerBar3.Style = CType(4, Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle)
        Me.UltraExplorerBar3.TabIndex = 13
        '
        'cmsMenu
        '
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mitMenuKey, Me.mitMenuKey_NewWindow, Me.mitMenuAddFavourite, Me.mitMenuDel, Me.mitMenuGroupAdd, Me.mitMenuGroupDelete, Me.mitMenuGroupRename})
        Me.cmsMenu.Name = "cmsMenu"
        Me.cmsMenu.Size = New System.Drawing.Size(180, 158)
        '
        'mitMenuKey
        '
        Me.mitMenuKey.Name = "mitMenuKey"
        Me.mitMenuKey.Size = New System.Drawing.Size(179, 22)
        Me.mitMenuKey.Text = "Function Key"
        '
        'mitMenuKey_NewWindow
        '
        Me.mitMenuKey_NewWindow.Name = "mitMenuKey_NewWindow"
        Me.mitMenuKey_NewWindow.Size = New System.Drawing.Size(179, 22)
        Me.mitMenuKey_NewWindow.Text = "Function Key(New)"
        '
        'mitMenuAddFavourite
        '
        Me.mitMenuAddFavourite.Image = My.Resources.Resources.Plus_16
        Me.mitMenuAddFavourite.Name = "mitMenuAddFavourite"
        Me.mitMenuAddFavourite.Size = New System.Drawing.Size(179, 22)
        Me.mitMenuAddFavourite.Text = "Add"
        '
        'mitMenuDel
        '
        Me.mitMenuDel.Image = My.Resources.Resources.Minus_16
        Me.mitMenuDel.Name = "mitMenuDel"
        Me.mitMenuDel.Size = New System.Drawing.Size(179, 22)
        Me.mitMenuDel.Text = "Delete"
        '
        'mitMenuGroupAdd
        '
        Me.mitMenuGroupAdd.Image = My.Resources.Resources.Plus_16
        Me.mitMenuGroupAdd.Name = "mitMenuGroupAdd"
        Me.mitMenuGroupAdd.Size = New System.Drawing.Size(179, 22)
        Me.mitMenuGroupAdd.Text = "Add Group"
        '
        'mitMenuGroupDelete
        '
        Me.mitMenuGroupDelete.Image = My.Resources.Resources.Minus_16
        Me.mitMenuGroupDelete.Name = "mitMenuGroupDelete"
        Me.mitMenuGroupDelete.Size = New System.Drawing.Size(179, 22)
        Me.mitMenuGroupDelete.Text = "Delete Group"
        '
        'mitMenuGroupRename
        '
        Me.mitMenuGroupRename.Name = "mitMenuGroupRename"
        Me.mitMenuGroupRename.Size = New System.Drawing.Size(179, 22)
        Me.mitMenuGroupRename.Text = "Rename Group"
        '
        'UltraPanel2
        '
        '
        'UltraPanel2.ClientArea
        '
        Me.UltraPanel2.ClientArea.Controls.Add(Me.lblMenuItem_Disable)
        Me.UltraPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraPanel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraPanel2.Name = "UltraPanel2"
        Me.UltraPanel2.Size = New System.Drawing.Size(200, 32)
        Me.UltraPanel2.TabIndex = 0
        '
        'lblMenuItem_Disable
        '
        Me.lblMenuItem_Disable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMenuItem_Disable.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblMenuItem_Disable.Location = New System.Drawing.Point(0, 0)
        Me.lblMenuItem_Disable.Name = "lblMenuItem_Disable"
        Me.lblMenuItem_Disable.Size = New System.Drawing.Size(200, 32)
        Me.lblMenuItem_Disable.TabIndex = 0
        Me.lblMenuItem_Disable.Text = "MenuItem_Disable"
        Me.lblMenuItem_Disable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'adfFunctionFlow
        '
        Me.adfFunctionFlow.BackColor = System.Drawing.Color.White
        Me.adfFunctionFlow.CaptionModel.Dock = System.Windows.Forms.DockStyle.None
        Me.adfFunctionFlow.CaptionModel.FillColor = System.Drawing.Color.Transparent
        Me.adfFunctionFlow.CaptionModel.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.adfFunctionFlow.CaptionModel.GradientColor = System.Drawing.Color.Transparent
        Me.adfFunctionFlow.CaptionModel.Location = CType(resources.GetObject("resource.Location"), System.Drawing.PointF)
        Me.adfFunctionFlow.CaptionModel.ShadowSize = New System.Drawing.Size(8, 8)
        Me.adfFunctionFlow.CaptionModel.Size = New System.Drawing.SizeF(0.0!, 0.0!)
        Me.adfFunctionFlow.CaptionModel.Tag = Nothing
        Me.adfFunctionFlow.CaptionModel.Thickness = 1.0!
        Me.adfFunctionFlow.CaptionModel.ZOrder = -1
        Me.adfFunctionFlow.LinkSelectionAreaWidth = 6.0!
        Me.adfFunctionFlow.Location = New System.Drawing.Point(651, 422)
        Me.adfFunctionFlow.Name = "adfFunctionFlow"
        Me.adfFunctionFlow.NodeModel.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.adfFunctionFlow.NodeModel.GradientColor = System.Drawing.SystemColors.Window
        Me.adfFunctionFlow.NodeModel.Location = CType(resources.GetObject("resource.Location1"), System.Drawing.PointF)
        Me.adfFunctionFlow.NodeModel.ShadowSize = New System.Drawing.Size(8, 8)
        Me.adfFunctionFlow.NodeModel.Size = New System.Drawing.SizeF(0.0!, 0.0!)
        Me.adfFunctionFlow.NodeModel.Tag = Nothing
        Me.adfFunctionFlow.NodeModel.Thickness = 1.0!
        Me.adfFunctionFlow.NodeModel.ZOrder = -1
        Me.adfFunctionFlow.RemovePointDistance = 6.0!
        Me.adfFunctionFlow.Size = New System.Drawing.Size(150, 150)
        Me.adfFunctionFlow.TabIndex = 0
        '
        'picReturn
        '
        Me.picReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picReturn.InitialImage = Nothing
        Me.picReturn.Location = New System.Drawing.Point(1011, 663)
        Me.picReturn.Name = "picReturn"
        Me.picReturn.Size = New System.Drawing.Size(32, 32)
        Me.picReturn.TabIndex = 34
        Me.picReturn.TabStop = False
        '
        'tvwFunctionMenu
        '
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tvwFunctionMenu.Appearance = Appearance10
        Me.tvwFunctionMenu.BorderStyle = CType(16, Infragistics.Win.UIElementBorderStyle)
        Me.tvwFunctionMenu.ContextMenuStrip = Me.cmsMenu
        Me.tvwFunctionMenu.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.tvwFunctionMenu.Location = New System.Drawing.Point(436, 372)
        Me.tvwFunctionMenu.Name = "tvwFunctionMenu"
        Me.tvwFunctionMenu.NodeConnectorColor = System.Drawing.SystemColors.ControlDark
        Override1.HotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.tvwFunctionMenu.Override = Override1
        Me.tvwFunctionMenu.SaveSettingsFormat = Infragistics.Win.SaveSettingsFormat.Xml
        Me.tvwFunctionMenu.Scrollable = CType(4, Infragistics.Win.UltraWinTree.Scrollbar)
        Me.tvwFunctionMenu.Size = New System.Drawing.Size(211, 211)
        Me.tvwFunctionMenu.TabIndex = 0
        '
        'pnlFunctionFlow
        '
        Appearance15.BackColor = System.Drawing.Color.Black
        Me.pnlFunctionFlow.Appearance = Appearance15
        Me.pnlFunctionFlow.Location = New System.Drawing.Point(470, 443)
        Me.pnlFunctionFlow.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlFunctionFlow.Name = "pnlFunctionFlow"
        Me.pnlFunctionFlow.Size = New System.Drawing.Size(243, 223)
        Me.pnlFunctionFlow.TabIndex = 5
        '
        'pnlLeft
        '
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.pnlLeft.Appearance = Appearance16
        '
        'pnlLeft.ClientArea
        '
        Me.pnlLeft.ClientArea.Controls.Add(Me.uebFunctionMenu)
        Me.pnlLeft.ClientArea.Controls.Add(Me.Panel1)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(1, 72)
        Me.pnlLeft.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(220, 594)
        Me.pnlLeft.StyleSetName = "MainForm_LMenu"
        Me.pnlLeft.TabIndex = 4
        '
        'uebFunctionMenu
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.White
        Me.uebFunctionMenu.Appearance = Appearance17
        Me.uebFunctionMenu.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.uebFunctionMenu.ColumnSpacing = 0
        Me.uebFunctionMenu.Dock = System.Windows.Forms.DockStyle.Fill
        UltraExplorerBarGroup11.Expanded = False
        UltraExplorerBarGroup11.ItemSettings.AllowDragCopy = CType(1, Infragistics.Win.UltraWinExplorerBar.ItemDragStyle)
        UltraExplorerBarGroup11.ItemSettings.AllowDragMove = CType(1, Infragistics.Win.UltraWinExplorerBar.ItemDragStyle)
        UltraExplorerBarGroup11.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarGroup11.Text = "FunctionMenu"
        UltraExplorerBarGroup11.Visible = False
        Me.uebFunctionMenu.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup11})
        Me.uebFunctionMenu.GroupSettings.AllowDrag = Infragistics.Win.DefaultableBoolean.[False]
        Me.uebFunctionMenu.GroupSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.uebFunctionMenu.GroupSettings.AllowItemDrop = Infragistics.Win.DefaultableBoolean.[False]
        Me.uebFunctionMenu.GroupSettings.AllowItemUncheck = Infragistics.Win.DefaultableBoolean.[False]
        Me.uebFunctionMenu.GroupSettings.HeaderVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.uebFunctionMenu.GroupSettings.Style = CType(4, Infragistics.Win.UltraWinExplorerBar.GroupStyle)
        Me.uebFunctionMenu.ImageSizeLarge = New System.Drawing.Size(24, 24)
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.uebFunctionMenu.ItemSettings.AppearancesLarge.ActiveAppearance = Appearance18
        Appearance19.BorderColor = System.Drawing.Color.Transparent
        Me.uebFunctionMenu.ItemSettings.AppearancesLarge.Appearance = Appearance19
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.uebFunctionMenu.ItemSettings.AppearancesLarge.HotTrackAppearance = Appearance20
        Me.uebFunctionMenu.Location = New System.Drawing.Point(0, 32)
        Me.uebFunctionMenu.Name = "uebFunctionMenu"
        Me.uebFunctionMenu.Scrollbars = CType(2, Infragistics.Win.UltraWinExplorerBar.ScrollbarStyle)
        Me.uebFunctionMenu.ShowDefaultContextMenu = False
        Me.uebFunctionMenu.Size = New System.Drawing.Size(220, 562)
        Me.uebFunctionMenu.StyleSetName = "MainForm_LMenu"
        Me.uebFunctionMenu.TabIndex = 0
        Me.uebFunctionMenu.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.pnlSearch)
        Me.Panel1.Controls.Add(Me.picBack)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(220, 32)
        Me.Panel1.TabIndex = 136
        '
        'pnlSearch
        '
        Appearance21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlSearch.Appearance = Appearance21
        '
        'pnlSearch.ClientArea
        '
        Me.pnlSearch.ClientArea.Controls.Add(Me.cboSearch)
        Me.pnlSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSearch.Location = New System.Drawing.Point(60, 0)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(160, 32)
        Me.pnlSearch.StyleLibraryName = "NA"
        Me.pnlSearch.TabIndex = 142
        '
        'cboSearch
        '
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance22.Image = My.Resources.Resources.Search32
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.cboSearch.Appearance = Appearance22
        Me.cboSearch.AutoSize = False
        Me.cboSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cboSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboSearch.DropDownButtonDisplayStyle = CType(0, Infragistics.Win.ButtonDisplayStyle)
        Me.cboSearch.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboSearch.Location = New System.Drawing.Point(0, 0)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(160, 32)
        Me.cboSearch.StyleSetName = "MainForm_Menu_R"
        Me.cboSearch.TabIndex = 136
        '
        'picBack
        '
        Appearance23.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.picBack.Appearance = Appearance23
        Me.picBack.BorderShadowColor = System.Drawing.Color.Empty
        Me.picBack.Dock = System.Windows.Forms.DockStyle.Left
        Me.picBack.Image = resources.GetObject("picBack.Image")
        Me.picBack.Location = New System.Drawing.Point(0, 0)
        Me.picBack.Name = "picBack"
        Me.picBack.Padding = New System.Drawing.Size(17, 6)
        Me.picBack.Size = New System.Drawing.Size(60, 32)
        Me.picBack.StyleSetName = "MainForm_LMenu"
        Me.picBack.TabIndex = 118
        '
        'uebFunctionItem
        '
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.uebFunctionItem.Appearance = Appearance24
        Me.uebFunctionItem.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.uebFunctionItem.ContextMenuStrip = Me.cmsMenu
        UltraExplorerBarItem1.Checked = True
        UltraExplorerBarItem1.Text = "New Item"
        UltraExplorerBarItem2.Text = "New Item"
        UltraExplorerBarGroup22.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem1, UltraExplorerBarItem2})
        UltraExplorerBarGroup22.Text = "New Group"
        Me.uebFunctionItem.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup22})
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.uebFunctionItem.GroupSettings.AppearancesLarge.Appearance = Appearance25
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.uebFunctionItem.GroupSettings.AppearancesLarge.HeaderAppearance = Appearance26
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(152, Byte), Integer))
        Appearance27.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Me.uebFunctionItem.GroupSettings.AppearancesSmall.ActiveHeaderAppearance = Appearance27
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.uebFunctionItem.GroupSettings.AppearancesSmall.Appearance = Appearance28
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Appearance29.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance29.BorderAlpha = CType(3, Infragistics.Win.Alpha)
        Appearance29.TextHAlignAsString = "Left"
        Me.uebFunctionItem.GroupSettings.AppearancesSmall.HeaderAppearance = Appearance29
        Appearance30.AlphaLevel = CType(170, Short)
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.uebFunctionItem.GroupSettings.AppearancesSmall.HeaderHotTrackAppearance = Appearance30
        Appearance31.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance31.BorderAlpha = CType(3, Infragistics.Win.Alpha)
        Appearance31.ForeColor = System.Drawing.Color.Black
        Me.uebFunctionItem.GroupSettings.AppearancesSmall.NavigationPaneHeaderAppearance = Appearance31
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Appearance32.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance32.BorderAlpha = CType(3, Infragistics.Win.Alpha)
        Me.uebFunctionItem.GroupSettings.AppearancesSmall.SelectedAppearance = Appearance32
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(152, Byte), Integer))
        Appearance33.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance33.ForeColor = System.Drawing.Color.White
        Me.uebFunctionItem.GroupSettings.AppearancesSmall.SelectedHeaderAppearance = Appearance33
        Me.uebFunctionItem.GroupSettings.BorderStyleItemArea = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.uebFunctionItem.GroupSettings.HeaderButtonStyle = CType(3, Infragistics.Win.UIElementButtonStyle)
        Me.uebFunctionItem.GroupSettings.HotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.uebFunctionItem.GroupSettings.Style = CType(2, Infragistics.Win.UltraWinExplorerBar.GroupStyle)
        Me.uebFunctionItem.ItemSettings.AllowDragCopy = CType(1, Infragistics.Win.UltraWinExplorerBar.ItemDragStyle)
        Me.uebFunctionItem.ItemSettings.AllowDragMove = CType(1, Infragistics.Win.UltraWinExplorerBar.ItemDragStyle)
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(213, Byte), Integer))
        Appearance34.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance34.ForeColor = System.Drawing.Color.White
        Me.uebFunctionItem.ItemSettings.AppearancesSmall.ActiveAppearance = Appearance34
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Appearance35.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance35.BorderAlpha = CType(3, Infragistics.Win.Alpha)
        Me.uebFunctionItem.ItemSettings.AppearancesSmall.Appearance = Appearance35
        Appearance36.AlphaLevel = CType(191, Short)
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(213, Byte), Integer))
        Appearance36.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance36.BorderAlpha = CType(3, Infragistics.Win.Alpha)
        Me.uebFunctionItem.ItemSettings.AppearancesSmall.HotTrackAppearance = Appearance36
        Me.uebFunctionItem.ItemSettings.Height = 29
        Me.uebFunctionItem.ItemSettings.HotTrackBorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.uebFunctionItem.ItemSettings.HotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.uebFunctionItem.ItemSettings.HotTrackStyle = CType(3, Infragistics.Win.UltraWinExplorerBar.ItemHotTrackStyle)
        Me.uebFunctionItem.ItemSettings.Indent = 25
        Me.uebFunctionItem.Location = New System.Drawing.Point(243, 480)
        Me.uebFunctionItem.Margins.Right = 4
        Me.uebFunctionItem.Name = "uebFunctionItem"
        Me.uebFunctionItem.NavigationMaxGroupHeaders = 0
        Me.uebFunctionItem.NavigationOverflowButtonAreaVisible = False
        Me.uebFunctionItem.NavigationPaneFlyoutSize = New System.Drawing.Size(175, 0)
        Me.uebFunctionItem.Size = New System.Drawing.Size(380, 542)
        Me.uebFunctionItem.Style = CType(1, Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle)
        Me.uebFunctionItem.StyleSetName = "MainForm_LMenu2"
        Me.uebFunctionItem.TabIndex = 58
        Me.uebFunctionItem.TabStop = False
        Me.uebFunctionItem.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.uebFunctionItem.UseLargeGroupHeaderImages = Infragistics.Win.DefaultableBoolean.[True]
        Me.uebFunctionItem.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.uebFunctionItem.Visible = False
        '
        'pnlMenu
        '
        '
        'pnlMenu.ClientArea
        '
        Me.pnlMenu.ClientArea.Controls.Add(Me.btnFunctionMenu)
        Me.pnlMenu.ClientArea.Controls.Add(Me.btnFunctionFlow)
        Me.pnlMenu.ClientArea.Controls.Add(Me.btnFunctionMemory)
        Me.pnlMenu.ClientArea.Controls.Add(Me.pnlMenu_Right)
        Me.pnlMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMenu.Location = New System.Drawing.Point(1, 31)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(1248, 40)
        Me.pnlMenu.StyleSetName = "MainForm_Menu"
        Me.pnlMenu.TabIndex = 5
        '
        'btnFunctionMenu
        '
        Appearance37.BackColor = System.Drawing.Color.Transparent
        Appearance37.BorderColor = System.Drawing.Color.Transparent
        Appearance37.ForeColor = System.Drawing.Color.Black
        Appearance37.Image = My.Resources.Resources.W_Com_HanMenu_nor_24
        Me.btnFunctionMenu.Appearance = Appearance37
        Me.btnFunctionMenu.AutoSize = True
        Me.btnFunctionMenu.ButtonStyle = CType(27, Infragistics.Win.UIElementButtonStyle)
        Me.btnFunctionMenu.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnFunctionMenu.Location = New System.Drawing.Point(16, 5)
        Me.btnFunctionMenu.Name = "btnFunctionMenu"
        Me.btnFunctionMenu.Padding = New System.Drawing.Size(16, 0)
        Me.btnFunctionMenu.ShowFocusRect = False
        Me.btnFunctionMenu.ShowOutline = False
        Me.btnFunctionMenu.Size = New System.Drawing.Size(131, 26)
        Me.btnFunctionMenu.StyleSetName = "MainForm_Menu"
        Me.btnFunctionMenu.TabIndex = 95
        Me.btnFunctionMenu.TabStop = False
        Me.btnFunctionMenu.Tag = "FunctionMenu"
        Me.btnFunctionMenu.Text = "FunctionMenu"
        Me.btnFunctionMenu.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnFunctionFlow
        '
        Appearance38.BackColor = System.Drawing.Color.Transparent
        Appearance38.BorderColor = System.Drawing.Color.Transparent
        Appearance38.ForeColor = System.Drawing.Color.Black
        Appearance38.Image = My.Resources.Resources.W_sMES_Process_nor_24
        Me.btnFunctionFlow.Appearance = Appearance38
        Me.btnFunctionFlow.AutoSize = True
        Me.btnFunctionFlow.ButtonStyle = CType(27, Infragistics.Win.UIElementButtonStyle)
        Me.btnFunctionFlow.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnFunctionFlow.Location = New System.Drawing.Point(163, 5)
        Me.btnFunctionFlow.Name = "btnFunctionFlow"
        Me.btnFunctionFlow.Padding = New System.Drawing.Size(16, 0)
        Me.btnFunctionFlow.ShowFocusRect = False
        Me.btnFunctionFlow.ShowOutline = False
        Me.btnFunctionFlow.Size = New System.Drawing.Size(128, 26)
        Me.btnFunctionFlow.StyleSetName = "MainForm_Menu"
        Me.btnFunctionFlow.TabIndex = 94
        Me.btnFunctionFlow.TabStop = False
        Me.btnFunctionFlow.Tag = "FunctionFlow"
        Me.btnFunctionFlow.Text = "FunctionFlow"
        Me.btnFunctionFlow.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnFunctionMemory
        '
        Appearance39.BackColor = System.Drawing.Color.Transparent
        Appearance39.BorderColor = System.Drawing.Color.Transparent
        Appearance39.ForeColor = System.Drawing.Color.Black
        Appearance39.Image = My.Resources.Resources.W_Com_Love_nor_24
        Me.btnFunctionMemory.Appearance = Appearance39
        Me.btnFunctionMemory.AutoSize = True
        Me.btnFunctionMemory.ButtonStyle = CType(27, Infragistics.Win.UIElementButtonStyle)
        Me.btnFunctionMemory.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnFunctionMemory.Location = New System.Drawing.Point(307, 5)
        Me.btnFunctionMemory.Name = "btnFunctionMemory"
        Me.btnFunctionMemory.Padding = New System.Drawing.Size(16, 0)
        Me.btnFunctionMemory.ShowFocusRect = False
        Me.btnFunctionMemory.ShowOutline = False
        Me.btnFunctionMemory.Size = New System.Drawing.Size(144, 26)
        Me.btnFunctionMemory.StyleSetName = "MainForm_Menu"
        Me.btnFunctionMemory.TabIndex = 93
        Me.btnFunctionMemory.TabStop = False
        Me.btnFunctionMemory.Tag = "FunctionMemory"
        Me.btnFunctionMemory.Text = "FunctionMemory"
        Me.btnFunctionMemory.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pnlMenu_Right
        '
        '
        'pnlMenu_Right.ClientArea
        '
        Me.pnlMenu_Right.ClientArea.Controls.Add(Me.lblShortcut)
        Me.pnlMenu_Right.ClientArea.Controls.Add(Me.txtHotKey)
        Me.pnlMenu_Right.ClientArea.Controls.Add(Me.cboLanguageMode)
        Me.pnlMenu_Right.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlMenu_Right.Location = New System.Drawing.Point(830, 0)
        Me.pnlMenu_Right.Name = "pnlMenu_Right"
        Me.pnlMenu_Right.Size = New System.Drawing.Size(418, 40)
        Me.pnlMenu_Right.StyleSetName = "MainForm_Menu"
        Me.pnlMenu_Right.TabIndex = 0
        '
        'lblShortcut
        '
        Appearance40.TextVAlignAsString = "Middle"
        Me.lblShortcut.Appearance = Appearance40
        Me.lblShortcut.AutoSize = True
        Me.lblShortcut.Location = New System.Drawing.Point(111, 11)
        Me.lblShortcut.Name = "lblShortcut"
        Me.lblShortcut.Padding = New System.Drawing.Size(4, 0)
        Me.lblShortcut.Size = New System.Drawing.Size(52, 14)
        Me.lblShortcut.StyleSetName = "MainForm_Menu_R"
        Me.lblShortcut.TabIndex = 1
        Me.lblShortcut.Text = "Shortcut"
        '
        'txtHotKey
        '
        Appearance44.TextHAlignAsString = "Center"
        Appearance44.TextVAlignAsString = "Middle"
        Me.txtHotKey.Appearance = Appearance44
        Me.txtHotKey.AutoSize = False
        Me.txtHotKey.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.txtHotKey.Location = New System.Drawing.Point(168, 3)
        Me.txtHotKey.Name = "txtHotKey"
        Me.txtHotKey.Size = New System.Drawing.Size(100, 30)
        Me.txtHotKey.StyleSetName = "MainForm_Menu_R"
        Me.txtHotKey.TabIndex = 82
        Me.txtHotKey.TextRenderingMode = CType(1, Infragistics.Win.TextRenderingMode)
        '
        'cboLanguageMode
        '
        Appearance47.Image = My.Resources.Resources.W_Com_World_nor_24
        Me.cboLanguageMode.Appearance = Appearance47
        Me.cboLanguageMode.AutoSize = False
        Me.cboLanguageMode.DisplayStyle = CType(10, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.cboLanguageMode.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cboLanguageMode.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.cboLanguageMode.Location = New System.Drawing.Point(273, 3)
        Me.cboLanguageMode.Name = "cboLanguageMode"
        Me.cboLanguageMode.Size = New System.Drawing.Size(140, 30)
        Me.cboLanguageMode.StyleSetName = "MainForm_Menu_R"
        Me.cboLanguageMode.TabIndex = 93
        Me.cboLanguageMode.TabStop = False
        '
        'UltraToolbarsManager2
        '
        Me.UltraToolbarsManager2.DesignerFlags = 1
        Me.UltraToolbarsManager2.DockWithinContainer = Me.pnlTitle_Btn.ClientArea
        Me.UltraToolbarsManager2.ImageSizeSmall = New System.Drawing.Size(22, 22)
        Me.UltraToolbarsManager2.ImageSizeTouchSmall = New System.Drawing.Size(22, 22)
        Me.UltraToolbarsManager2.RuntimeCustomizationOptions = CType(0, Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions)
        Me.UltraToolbarsManager2.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager2.Style = CType(9, Infragistics.Win.UltraWinToolbars.ToolbarStyle)
        Me.UltraToolbarsManager2.StyleSetName = "MainForm_Title"
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 0
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ExitOptions})
        UltraToolbar2.Settings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar2.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar2.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar2.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar2.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar2.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar2.Settings.BorderStyleDocked = CType(4, Infragistics.Win.UIElementBorderStyle)
        UltraToolbar2.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar2.Settings.GrabHandleStyle = CType(1, Infragistics.Win.UltraWinToolbars.GrabHandleStyle)
        UltraToolbar2.Settings.ToolSpacing = 10
        UltraToolbar2.Settings.UseLargeImages = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar2.Text = "UltraToolbar2"
        Me.UltraToolbarsManager2.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar2})
        Logout.SharedPropsInternal.Caption = "Logout"
        Logout.SharedPropsInternal.DisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        Appearance14.Image = My.Resources.Resources.W_Com_Logout_W_24
        [Exit].SharedPropsInternal.AppearancesLarge.Appearance = Appearance14
        [Exit].SharedPropsInternal.Caption = "Exit"
        [Exit].SharedPropsInternal.DisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        ExitOptions1.DropDownArrowStyle = CType(3, Infragistics.Win.UltraWinToolbars.DropDownArrowStyle)
        Appearance13.Image = My.Resources.Resources.W_Com_Logout_W_24
        ExitOptions1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance13
        ExitOptions1.SharedPropsInternal.Caption = "ExitOptions"
        ExitOptions1.SharedPropsInternal.DisplayStyle = CType(5, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        ExitOptions1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Logout1, Exit1})
        Me.UltraToolbarsManager2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Logout, [Exit], ExitOptions1})
        '
        'pnlTitle_Btn
        '
        '
        'pnlTitle_Btn.ClientArea
        '
        Me.pnlTitle_Btn.ClientArea.Controls.Add(Me._ClientArea_Toolbars_Dock_Area_Left)
        Me.pnlTitle_Btn.ClientArea.Controls.Add(Me._ClientArea_Toolbars_Dock_Area_Right)
        Me.pnlTitle_Btn.ClientArea.Controls.Add(Me._ClientArea_Toolbars_Dock_Area_Bottom)
        Me.pnlTitle_Btn.ClientArea.Controls.Add(Me._ClientArea_Toolbars_Dock_Area_Top)
        Me.pnlTitle_Btn.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlTitle_Btn.Location = New System.Drawing.Point(290, 0)
        Me.pnlTitle_Btn.Name = "pnlTitle_Btn"
        Me.pnlTitle_Btn.Size = New System.Drawing.Size(48, 30)
        Me.pnlTitle_Btn.StyleSetName = "MainForm_Title"
        Me.pnlTitle_Btn.TabIndex = 88
        '
        '_ClientArea_Toolbars_Dock_Area_Left
        '
        Me._ClientArea_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ClientArea_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ClientArea_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._ClientArea_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ClientArea_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 32)
        Me._ClientArea_Toolbars_Dock_Area_Left.Name = "_ClientArea_Toolbars_Dock_Area_Left"
        Me._ClientArea_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 0)
        Me._ClientArea_Toolbars_Dock_Area_Left.StyleSetName = "MainForm_Title"
        Me._ClientArea_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager2
        '
        '_ClientArea_Toolbars_Dock_Area_Right
        '
        Me._ClientArea_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ClientArea_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ClientArea_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._ClientArea_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ClientArea_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(48, 32)
        Me._ClientArea_Toolbars_Dock_Area_Right.Name = "_ClientArea_Toolbars_Dock_Area_Right"
        Me._ClientArea_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 0)
        Me._ClientArea_Toolbars_Dock_Area_Right.StyleSetName = "MainForm_Title"
        Me._ClientArea_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager2
        '
        '_ClientArea_Toolbars_Dock_Area_Bottom
        '
        Me._ClientArea_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ClientArea_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ClientArea_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._ClientArea_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ClientArea_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 30)
        Me._ClientArea_Toolbars_Dock_Area_Bottom.Name = "_ClientArea_Toolbars_Dock_Area_Bottom"
        Me._ClientArea_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(48, 0)
        Me._ClientArea_Toolbars_Dock_Area_Bottom.StyleSetName = "MainForm_Title"
        Me._ClientArea_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager2
        '
        '_ClientArea_Toolbars_Dock_Area_Top
        '
        Me._ClientArea_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ClientArea_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._ClientArea_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._ClientArea_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ClientArea_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._ClientArea_Toolbars_Dock_Area_Top.Name = "_ClientArea_Toolbars_Dock_Area_Top"
        Me._ClientArea_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(48, 32)
        Me._ClientArea_Toolbars_Dock_Area_Top.StyleSetName = "MainForm_Title"
        Me._ClientArea_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager2
        '
        'pnlTitle
        '
        Me.pnlTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'pnlTitle.ClientArea
        '
        Me.pnlTitle.ClientArea.Controls.Add(Me.lblEnvironment)
        Me.pnlTitle.ClientArea.Controls.Add(Me.lblUser)
        Me.pnlTitle.ClientArea.Controls.Add(Me.pnlTitle_Btn)
        Me.pnlTitle.Location = New System.Drawing.Point(811, 1)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(338, 30)
        Me.pnlTitle.StyleSetName = "MainForm_Title"
        Me.pnlTitle.TabIndex = 87
        '
        'lblEnvironment
        '
        Appearance41.TextVAlignAsString = "Middle"
        Me.lblEnvironment.Appearance = Appearance41
        Me.lblEnvironment.AutoSize = True
        Me.lblEnvironment.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblEnvironment.Location = New System.Drawing.Point(167, 0)
        Me.lblEnvironment.Name = "lblEnvironment"
        Me.lblEnvironment.Padding = New System.Drawing.Size(8, 0)
        Me.lblEnvironment.Size = New System.Drawing.Size(81, 30)
        Me.lblEnvironment.StyleSetName = "MainForm_Title"
        Me.lblEnvironment.TabIndex = 94
        Me.lblEnvironment.Text = "Environment"
        '
        'lblUser
        '
        Appearance43.TextVAlignAsString = "Middle"
        Me.lblUser.Appearance = Appearance43
        Me.lblUser.AutoSize = True
        Me.lblUser.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblUser.Location = New System.Drawing.Point(248, 0)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Padding = New System.Drawing.Size(8, 0)
        Me.lblUser.Size = New System.Drawing.Size(42, 30)
        Me.lblUser.StyleSetName = "MainForm_Title"
        Me.lblUser.TabIndex = 93
        Me.lblUser.Text = "User"
        '
        '_frmMain_UltraFormManager_Dock_Area_Left
        '
        Me._frmMain_UltraFormManager_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_UltraFormManager_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(239, Byte), Integer))
        Me._frmMain_UltraFormManager_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinForm.DockedPosition.Left
        Me._frmMain_UltraFormManager_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_UltraFormManager_Dock_Area_Left.FormManager = Me.UltraFormManager1
        Me._frmMain_UltraFormManager_Dock_Area_Left.InitialResizeAreaExtent = 1
        Me._frmMain_UltraFormManager_Dock_Area_Left.Location = New System.Drawing.Point(0, 31)
        Me._frmMain_UltraFormManager_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(4)
        Me._frmMain_UltraFormManager_Dock_Area_Left.Name = "_frmMain_UltraFormManager_Dock_Area_Left"
        Me._frmMain_UltraFormManager_Dock_Area_Left.Size = New System.Drawing.Size(1, 635)
        Me._frmMain_UltraFormManager_Dock_Area_Left.StyleSetName = "MainForm"
        '
        '_frmMain_UltraFormManager_Dock_Area_Right
        '
        Me._frmMain_UltraFormManager_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_UltraFormManager_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(239, Byte), Integer))
        Me._frmMain_UltraFormManager_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinForm.DockedPosition.Right
        Me._frmMain_UltraFormManager_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_UltraFormManager_Dock_Area_Right.FormManager = Me.UltraFormManager1
        Me._frmMain_UltraFormManager_Dock_Area_Right.InitialResizeAreaExtent = 1
        Me._frmMain_UltraFormManager_Dock_Area_Right.Location = New System.Drawing.Point(1249, 31)
        Me._frmMain_UltraFormManager_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(4)
        Me._frmMain_UltraFormManager_Dock_Area_Right.Name = "_frmMain_UltraFormManager_Dock_Area_Right"
        Me._frmMain_UltraFormManager_Dock_Area_Right.Size = New System.Drawing.Size(1, 635)
        Me._frmMain_UltraFormManager_Dock_Area_Right.StyleSetName = "MainForm"
        '
        '_frmMain_UltraFormManager_Dock_Area_Top
        '
        Me._frmMain_UltraFormManager_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_UltraFormManager_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(239, Byte), Integer))
        Me._frmMain_UltraFormManager_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinForm.DockedPosition.Top
        Me._frmMain_UltraFormManager_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_UltraFormManager_Dock_Area_Top.FormManager = Me.UltraFormManager1
        Me._frmMain_UltraFormManager_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmMain_UltraFormManager_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(4)
        Me._frmMain_UltraFormManager_Dock_Area_Top.Name = "_frmMain_UltraFormManager_Dock_Area_Top"
        Me._frmMain_UltraFormManager_Dock_Area_Top.Size = New System.Drawing.Size(1250, 31)
        Me._frmMain_UltraFormManager_Dock_Area_Top.StyleSetName = "MainForm"
        '
        '_frmMain_UltraFormManager_Dock_Area_Bottom
        '
        Me._frmMain_UltraFormManager_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_UltraFormManager_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(239, Byte), Integer))
        Me._frmMain_UltraFormManager_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinForm.DockedPosition.Bottom
        Me._frmMain_UltraFormManager_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_UltraFormManager_Dock_Area_Bottom.FormManager = Me.UltraFormManager1
        Me._frmMain_UltraFormManager_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 666)
        Me._frmMain_UltraFormManager_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(4)
        Me._frmMain_UltraFormManager_Dock_Area_Bottom.Name = "_frmMain_UltraFormManager_Dock_Area_Bottom"
        Me._frmMain_UltraFormManager_Dock_Area_Bottom.Size = New System.Drawing.Size(1250, 0)
        Me._frmMain_UltraFormManager_Dock_Area_Bottom.StyleSetName = "MainForm"
        '
        'UltraStatusBar1
        '
        Me.UltraStatusBar1.Location = New System.Drawing.Point(0, 666)
        Me.UltraStatusBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraStatusBar1.Name = "UltraStatusBar1"
        panFunctionName.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Automatic
        panFunctionName.Text = "UserNo:"
        pasUser.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Automatic
        pasUser.Text = "Environment:"
        panRoute.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Automatic
        panKey.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        panLastTime.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Automatic
        panLastTime.Text = "Login Time:"
        Me.UltraStatusBar1.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {panFunctionName, pasUser, panRoute, panKey, panLastTime})
        Me.UltraStatusBar1.Size = New System.Drawing.Size(1250, 34)
        Me.UltraStatusBar1.TabIndex = 9
        Me.UltraStatusBar1.Text = "UltraStatusBar1"
        Me.UltraStatusBar1.Visible = False
        '
        'utmFunction
        '
        Me.utmFunction.BorderStyle = CType(2, Infragistics.Win.UltraWinTabbedMdi.MdiClientBorderStyle)
        Me.utmFunction.MdiParent = Me
        Me.utmFunction.StyleSetName = "MainForm"
        Me.utmFunction.TabGroupSettings.CloseButtonLocation = CType(3, Infragistics.Win.UltraWinTabs.TabCloseButtonLocation)
        Me.utmFunction.TabSettings.TabWidth = 260
        Me.utmFunction.ViewStyle = CType(4, Infragistics.Win.UltraWinTabbedMdi.ViewStyle)
        '
        'UltraSplitter3
        '
        Me.UltraSplitter3.BackColor = System.Drawing.Color.White
        Me.UltraSplitter3.Dock = System.Windows.Forms.DockStyle.Right
        Me.UltraSplitter3.Location = New System.Drawing.Point(1043, 72)
        Me.UltraSplitter3.Name = "UltraSplitter3"
        Me.UltraSplitter3.RestoreExtent = 200
        Me.UltraSplitter3.Size = New System.Drawing.Size(6, 594)
        Me.UltraSplitter3.TabIndex = 52
        Me.UltraSplitter3.Visible = False
        '
        'UltraSplitter1
        '
        Me.UltraSplitter1.BackColor = System.Drawing.Color.White
        Me.UltraSplitter1.CollapseUIType = CType(0, Infragistics.Win.Misc.CollapseUIType)
        Me.UltraSplitter1.Location = New System.Drawing.Point(221, 72)
        Me.UltraSplitter1.MinSize = 55
        Me.UltraSplitter1.Name = "UltraSplitter1"
        Me.UltraSplitter1.RestoreExtent = 422
        Me.UltraSplitter1.Size = New System.Drawing.Size(6, 594)
        Me.UltraSplitter1.StyleSetName = "MainForm_LMenu"
        Me.UltraSplitter1.TabIndex = 58
        '
        'UltraFlowLayoutManager1
        '
        Me.UltraFlowLayoutManager1.ContainerControl = Me.pnlMenu.ClientArea
        Me.UltraFlowLayoutManager1.HorizontalAlignment = CType(1, Infragistics.Win.Layout.DefaultableFlowLayoutAlignment)
        Me.UltraFlowLayoutManager1.HorizontalGap = 16
        '
        'UltraFlowLayoutManager2
        '
        Me.UltraFlowLayoutManager2.ContainerControl = Me.pnlMenu_Right.ClientArea
        Me.UltraFlowLayoutManager2.HorizontalAlignment = CType(3, Infragistics.Win.Layout.DefaultableFlowLayoutAlignment)
        Me.UltraFlowLayoutManager2.VerticalGap = 3
        '
        'btnHome
        '
        Appearance45.BackColor = System.Drawing.Color.Transparent
        Appearance45.BorderColor = System.Drawing.Color.Transparent
        Appearance45.ForeColor = System.Drawing.Color.Black
        Appearance45.Image = My.Resources.Resources.W_Com_Menu_nor_24
        Me.btnHome.Appearance = Appearance45
        Me.btnHome.AutoSize = True
        Me.btnHome.ButtonStyle = CType(27, Infragistics.Win.UIElementButtonStyle)
        Me.btnHome.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnHome.Location = New System.Drawing.Point(14, 3)
        Me.btnHome.Name = "btnHome"
        Me.btnHome.ShowFocusRect = False
        Me.btnHome.ShowOutline = False
        Me.btnHome.Size = New System.Drawing.Size(26, 26)
        Me.btnHome.StyleSetName = "MainForm_Title"
        Me.btnHome.TabIndex = 94
        Me.btnHome.TabStop = False
        Me.btnHome.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTitle1
        '
        Appearance46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(254, Byte), Integer))
        Appearance46.TextVAlignAsString = "Middle"
        Me.lblTitle1.Appearance = Appearance46
        Me.lblTitle1.Location = New System.Drawing.Point(42, 2)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(14, 26)
        Me.lblTitle1.StyleSetName = "MainForm_Title_IMES"
        Me.lblTitle1.TabIndex = 100
        Me.lblTitle1.Text = "i"
        '
        'lblTitle2
        '
        Appearance11.ForeColor = System.Drawing.Color.White
        Appearance11.TextVAlignAsString = "Middle"
        Me.lblTitle2.Appearance = Appearance11
        Me.lblTitle2.AutoSize = True
        Me.lblTitle2.Location = New System.Drawing.Point(48, 6)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(28, 14)
        Me.lblTitle2.StyleSetName = "MainForm_Title_IMES"
        Me.lblTitle2.TabIndex = 106
        Me.lblTitle2.Text = "MES"
        '
        'pnlDivider
        '
        Appearance12.BackColor = System.Drawing.Color.Gray
        Me.pnlDivider.Appearance = Appearance12
        Me.pnlDivider.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDivider.Location = New System.Drawing.Point(1, 71)
        Me.pnlDivider.Name = "pnlDivider"
        Me.pnlDivider.Size = New System.Drawing.Size(1248, 1)
        Me.pnlDivider.TabIndex = 112
        Me.pnlDivider.UseAppStyling = False
        Me.pnlDivider.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.pnlDivider.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'uebFunctionFlow
        '
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.Color.White
        Me.uebFunctionFlow.Appearance = Appearance42
        Me.uebFunctionFlow.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.uebFunctionFlow.ColumnSpacing = 0
        UltraExplorerBarItem3.Checked = True
        UltraExplorerBarItem3.Text = "New Item"
        UltraExplorerBarItem4.Text = "New Item"
        UltraExplorerBarItem5.Text = "New Item"
        UltraExplorerBarGroup3.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem3, UltraExplorerBarItem4, UltraExplorerBarItem5})
        UltraExplorerBarGroup3.Text = "FunctionFlow"
        Me.uebFunctionFlow.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup3})
        Me.uebFunctionFlow.GroupSettings.AllowDrag = Infragistics.Win.DefaultableBoolean.[False]
        Me.uebFunctionFlow.GroupSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.uebFunctionFlow.GroupSettings.AllowItemDrop = Infragistics.Win.DefaultableBoolean.[False]
        Me.uebFunctionFlow.GroupSettings.AllowItemUncheck = Infragistics.Win.DefaultableBoolean.[False]
        Me.uebFunctionFlow.GroupSettings.Style = CType(4, Infragistics.Win.UltraWinExplorerBar.GroupStyle)
        Me.uebFunctionFlow.ImageSizeLarge = New System.Drawing.Size(24, 24)
        Appearance48.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.uebFunctionFlow.ItemSettings.AppearancesLarge.ActiveAppearance = Appearance48
        Appearance49.BorderColor = System.Drawing.Color.Transparent
        Me.uebFunctionFlow.ItemSettings.AppearancesLarge.Appearance = Appearance49
        Appearance50.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.uebFunctionFlow.ItemSettings.AppearancesLarge.HotTrackAppearance = Appearance50
        Me.uebFunctionFlow.Location = New System.Drawing.Point(735, 78)
        Me.uebFunctionFlow.Name = "uebFunctionFlow"
        Me.uebFunctionFlow.Scrollbars = CType(2, Infragistics.Win.UltraWinExplorerBar.ScrollbarStyle)
        Me.uebFunctionFlow.ShowDefaultContextMenu = False
        Me.uebFunctionFlow.Size = New System.Drawing.Size(252, 562)
        Me.uebFunctionFlow.StyleSetName = "MainForm_LMenu"
        Me.uebFunctionFlow.TabIndex = 118
        Me.uebFunctionFlow.TabStop = False
        '
        'pnlStart
        '
        '
        'pnlStart.ClientArea
        '
        Me.pnlStart.ClientArea.Controls.Add(Me.picBackground)
        Me.pnlStart.ClientArea.Controls.Add(Me.pnlLogo)
        Me.pnlStart.Location = New System.Drawing.Point(WM_KEYDOWN, 171)
        Me.pnlStart.Name = "pnlStart"
        Me.pnlStart.Size = New System.Drawing.Size(728, 370)
        Me.pnlStart.StyleSetName = "MainForm_Background"
        Me.pnlStart.TabIndex = 124
        Me.pnlStart.UseAppStyling = False
        Me.pnlStart.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.pnlStart.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picBackground
        '
        Appearance51.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance51.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.picBackground.Appearance = Appearance51
        Me.picBackground.BorderShadowColor = System.Drawing.Color.Empty
        Me.picBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picBackground.Location = New System.Drawing.Point(0, 0)
        Me.picBackground.Name = "picBackground"
        Me.picBackground.Size = New System.Drawing.Size(380, 370)
        Me.picBackground.StyleSetName = "MainForm_Background"
        Me.picBackground.TabIndex = 0
        '
        'pnlLogo
        '
        '
        'pnlLogo.ClientArea
        '
        Me.pnlLogo.ClientArea.Controls.Add(Me.lblLogo1)
        Me.pnlLogo.ClientArea.Controls.Add(Me.lblLogo2)
        Me.pnlLogo.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlLogo.Location = New System.Drawing.Point(380, 0)
        Me.pnlLogo.Name = "pnlLogo"
        Me.pnlLogo.Size = New System.Drawing.Size(348, 370)
        Me.pnlLogo.StyleSetName = "MainForm_Background"
        Me.pnlLogo.TabIndex = 3
        '
        'lblLogo1
        '
        Appearance52.FontData.BoldAsString = "True"
        Appearance52.FontData.SizeInPoints = 40.0!
        Appearance52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblLogo1.Appearance = Appearance52
        Me.lblLogo1.AutoSize = True
        Me.lblLogo1.Location = New System.Drawing.Point(-2, 150)
        Me.lblLogo1.Name = "lblLogo1"
        Me.lblLogo1.Size = New System.Drawing.Size(299, 71)
        Me.lblLogo1.StyleSetName = "MainForm_Background"
        Me.lblLogo1.TabIndex = 1
        Me.lblLogo1.Text = "Contoso - iMES"
        '
        'lblLogo2
        '
        Appearance53.FontData.BoldAsString = "True"
        Appearance53.FontData.SizeInPoints = 20.0!
        Appearance53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(241, Byte), Integer))
        Appearance53.TextHAlignAsString = "Right"
        Me.lblLogo2.Appearance = Appearance53
        Me.lblLogo2.AutoSize = True
        Me.lblLogo2.Location = New System.Drawing.Point(194, 230)
        Me.lblLogo2.Name = "lblLogo2"
        Me.lblLogo2.Size = New System.Drawing.Size(93, 36)
        Me.lblLogo2.StyleSetName = "MainForm_Background"
        Me.lblLogo2.TabIndex = 2
        Me.lblLogo2.Text = "正式區"
        '
        'uebFunctionMemory
        '
        Appearance54.BackColor = System.Drawing.Color.White
        Appearance54.BackColor2 = System.Drawing.Color.White
        Me.uebFunctionMemory.Appearance = Appearance54
        Me.uebFunctionMemory.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.uebFunctionMemory.ColumnSpacing = 0
        Me.uebFunctionMemory.ContextMenuStrip = Me.cmsMenu
        UltraExplorerBarGroup4.Expanded = False
        UltraExplorerBarGroup4.ItemSettings.AllowDragCopy = CType(1, Infragistics.Win.UltraWinExplorerBar.ItemDragStyle)
        UltraExplorerBarGroup4.ItemSettings.AllowDragMove = CType(1, Infragistics.Win.UltraWinExplorerBar.ItemDragStyle)
        UltraExplorerBarGroup4.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarGroup4.Text = "MyFavorite"
        UltraExplorerBarGroup4.Visible = False
        Me.uebFunctionMemory.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup4})
        Me.uebFunctionMemory.GroupSettings.AllowDrag = Infragistics.Win.DefaultableBoolean.[True]
        Me.uebFunctionMemory.GroupSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.uebFunctionMemory.GroupSettings.AllowItemDrop = Infragistics.Win.DefaultableBoolean.[True]
        Me.uebFunctionMemory.GroupSettings.AllowItemUncheck = Infragistics.Win.DefaultableBoolean.[False]
        Me.uebFunctionMemory.GroupSettings.HeaderVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.uebFunctionMemory.GroupSettings.Style = CType(4, Infragistics.Win.UltraWinExplorerBar.GroupStyle)
        Me.uebFunctionMemory.ImageSizeLarge = New System.Drawing.Size(24, 24)
        Me.uebFunctionMemory.ItemSettings.AllowDragMove = CType(3, Infragistics.Win.UltraWinExplorerBar.ItemDragStyle)
        Appearance55.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.uebFunctionMemory.ItemSettings.AppearancesLarge.ActiveAppearance = Appearance55
        Appearance56.BorderColor = System.Drawing.Color.Transparent
        Me.uebFunctionMemory.ItemSettings.AppearancesLarge.Appearance = Appearance56
        Appearance57.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.uebFunctionMemory.ItemSettings.AppearancesLarge.HotTrackAppearance = Appearance57
        Me.uebFunctionMemory.Location = New System.Drawing.Point(289, 104)
        Me.uebFunctionMemory.Name = "uebFunctionMemory"
        Me.uebFunctionMemory.Scrollbars = CType(2, Infragistics.Win.UltraWinExplorerBar.ScrollbarStyle)
        Me.uebFunctionMemory.ShowDefaultContextMenu = False
        Me.uebFunctionMemory.Size = New System.Drawing.Size(234, 332)
        Me.uebFunctionMemory.StyleSetName = "MainForm_LMenu"
        Me.uebFunctionMemory.TabIndex = 130
        Me.uebFunctionMemory.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1250, 700)
        Me.Controls.Add(Me.uebFunctionMemory)
        Me.Controls.Add(Me.pnlStart)
        Me.Controls.Add(Me.uebFunctionFlow)
        Me.Controls.Add(Me.uebFunctionItem)
        Me.Controls.Add(Me.lblTitle2)
        Me.Controls.Add(Me.lblTitle1)
        Me.Controls.Add(Me.btnHome)
        Me.Controls.Add(Me.pnlTitle)
        Me.Controls.Add(Me.UltraSplitter1)
        Me.Controls.Add(Me.UltraSplitter3)
        Me.Controls.Add(Me.picReturn)
        Me.Controls.Add(Me.UltraPanel1)
        Me.Controls.Add(Me.tvwFunctionMenu)
        Me.Controls.Add(Me.adfFunctionFlow)
        Me.Controls.Add(Me.pnlFunctionFlow)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.pnlDivider)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me._frmMain_UltraFormManager_Dock_Area_Left)
        Me.Controls.Add(Me._frmMain_UltraFormManager_Dock_Area_Right)
        Me.Controls.Add(Me._frmMain_UltraFormManager_Dock_Area_Top)
        Me.Controls.Add(Me._frmMain_UltraFormManager_Dock_Area_Bottom)
        Me.Controls.Add(Me.UltraStatusBar1)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1087, 0)
        Me.Name = "frmMain"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "iMES"
        CType(Me.UltraFormManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraPanel1.ClientArea.ResumeLayout(False)
        Me.UltraPanel1.ResumeLayout(False)
        CType(Me.UltraExplorerBar3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsMenu.ResumeLayout(False)
        Me.UltraPanel2.ClientArea.ResumeLayout(False)
        Me.UltraPanel2.ResumeLayout(False)
        CType(Me.picReturn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tvwFunctionMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFunctionFlow.ResumeLayout(False)
        Me.pnlLeft.ClientArea.ResumeLayout(False)
        Me.pnlLeft.ResumeLayout(False)
        CType(Me.uebFunctionMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.pnlSearch.ClientArea.ResumeLayout(False)
        Me.pnlSearch.ResumeLayout(False)
        CType(Me.cboSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uebFunctionItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMenu.ClientArea.ResumeLayout(False)
        Me.pnlMenu.ClientArea.PerformLayout()
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlMenu_Right.ClientArea.ResumeLayout(False)
        Me.pnlMenu_Right.ClientArea.PerformLayout()
        Me.pnlMenu_Right.ResumeLayout(False)
        CType(Me.txtHotKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboLanguageMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTitle_Btn.ClientArea.ResumeLayout(False)
        Me.pnlTitle_Btn.ResumeLayout(False)
        Me.pnlTitle.ClientArea.ResumeLayout(False)
        Me.pnlTitle.ClientArea.PerformLayout()
        Me.pnlTitle.ResumeLayout(False)
        CType(Me.UltraStatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utmFunction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraFlowLayoutManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraFlowLayoutManager2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDivider.ResumeLayout(False)
        CType(Me.uebFunctionFlow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStart.ClientArea.ResumeLayout(False)
        Me.pnlStart.ResumeLayout(False)
        Me.pnlLogo.ClientArea.ResumeLayout(False)
        Me.pnlLogo.ClientArea.PerformLayout()
        Me.pnlLogo.ResumeLayout(False)
        CType(Me.uebFunctionMemory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
