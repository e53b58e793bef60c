<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.mnsMain = New System.Windows.Forms.MenuStrip()
        Me.mniFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mniSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mniPrintConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mniRecentFiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniRFNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mniQuit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mniCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mniSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniToolbar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniStatusbar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mniWrap = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniOpenHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.stsMain = New System.Windows.Forms.StatusStrip()
        Me.stlStringInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stlCursorInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stlMode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stlFont = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stlKeys = New ElveRix.LockKeyStat()
        Me.txtMain = New System.Windows.Forms.RichTextBox()
        Me.cmsMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tlsMain = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.btnOpen = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCut = New System.Windows.Forms.ToolStripButton()
        Me.btnCopy = New System.Windows.Forms.ToolStripButton()
        Me.btnPaste = New System.Windows.Forms.ToolStripButton()
        Me.btnSearch = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnConfig = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnHelp = New System.Windows.Forms.ToolStripButton()
        Me.tslVer = New System.Windows.Forms.ToolStripLabel()
        Me.tslLink = New System.Windows.Forms.ToolStripLabel()
        Me.fdlFont = New System.Windows.Forms.FontDialog()
        Me.hpvHelp = New System.Windows.Forms.HelpProvider()
        Me.ofdOpen = New System.Windows.Forms.OpenFileDialog()
        Me.sfdSave = New System.Windows.Forms.SaveFileDialog()
        Me.prdPrint = New System.Windows.Forms.PrintDialog()
        Me.pdcDoc = New System.Drawing.Printing.PrintDocument()
        Me.psdPrintConfig = New System.Windows.Forms.PageSetupDialog()
        Me.mnsMain.SuspendLayout()
        Me.ToolStripContainer1.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.stsMain.SuspendLayout()
        Me.tlsMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnsMain
        '
        Me.mnsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniFile, Me.mniEdit, Me.mniView, Me.mniTool, Me.mniHelp})
        Me.mnsMain.Location = New System.Drawing.Point(0, 0)
        Me.mnsMain.Name = "mnsMain"
        Me.mnsMain.Size = New System.Drawing.Size(524, 26)
        Me.mnsMain.TabIndex = 0
        Me.mnsMain.Text = "MenuStrip1"
        '
        'mniFile
        '
        Me.mniFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniNew, Me.mniOpen, Me.ToolStripMenuItem1, Me.mniSave, Me.mniSaveAs, Me.ToolStripMenuItem2, Me.mniPrintConfig, Me.mniPrint, Me.ToolStripMenuItem3, Me.mniRecentFiles, Me.ToolStripMenuItem4, Me.mniQuit})
        Me.mniFile.Name = "mniFile"
        Me.mniFile.Size = New System.Drawing.Size(85, 22)
        Me.mniFile.Text = "ファイル(&F)"
        '
        'mniNew
        '
        Me.mniNew.Image = CType(resources.GetObject("mniNew.Image"), System.Drawing.Image)
        Me.mniNew.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mniNew.Name = "mniNew"
        Me.mniNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mniNew.Size = New System.Drawing.Size(217, 26)
        Me.mniNew.Text = "新規作成(&N)"
        '
        'mniOpen
        '
        Me.mniOpen.Image = CType(resources.GetObject("mniOpen.Image"), System.Drawing.Image)
        Me.mniOpen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mniOpen.Name = "mniOpen"
        Me.mniOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mniOpen.Size = New System.Drawing.Size(217, 26)
        Me.mniOpen.Text = "開く(&O)..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(214, 6)
        '
        'mniSave
        '
        Me.mniSave.Image = CType(resources.GetObject("mniSave.Image"), System.Drawing.Image)
        Me.mniSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mniSave.Name = "mniSave"
        Me.mniSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mniSave.Size = New System.Drawing.Size(217, 26)
        Me.mniSave.Text = "上書き保存(&S)"
        '
        'mniSaveAs
        '
        Me.mniSaveAs.Name = "mniSaveAs"
        Me.mniSaveAs.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mniSaveAs.Size = New System.Drawing.Size(217, 26)
        Me.mniSaveAs.Text = "名前を付けて保存..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(214, 6)
        '
        'mniPrintConfig
        '
        Me.mniPrintConfig.Name = "mniPrintConfig"
        Me.mniPrintConfig.Size = New System.Drawing.Size(217, 26)
        Me.mniPrintConfig.Text = "プリンタの設定..."
        '
        'mniPrint
        '
        Me.mniPrint.Image = CType(resources.GetObject("mniPrint.Image"), System.Drawing.Image)
        Me.mniPrint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mniPrint.Name = "mniPrint"
        Me.mniPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mniPrint.Size = New System.Drawing.Size(217, 26)
        Me.mniPrint.Text = "印刷(&P)..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(214, 6)
        '
        'mniRecentFiles
        '
        Me.mniRecentFiles.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniRFNone})
        Me.mniRecentFiles.Name = "mniRecentFiles"
        Me.mniRecentFiles.Size = New System.Drawing.Size(217, 26)
        Me.mniRecentFiles.Text = "最近使ったファイル"
        '
        'mniRFNone
        '
        Me.mniRFNone.Enabled = False
        Me.mniRFNone.Name = "mniRFNone"
        Me.mniRFNone.Size = New System.Drawing.Size(124, 22)
        Me.mniRFNone.Text = "（なし）"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(214, 6)
        '
        'mniQuit
        '
        Me.mniQuit.Image = CType(resources.GetObject("mniQuit.Image"), System.Drawing.Image)
        Me.mniQuit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mniQuit.Name = "mniQuit"
        Me.mniQuit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mniQuit.Size = New System.Drawing.Size(217, 26)
        Me.mniQuit.Text = "終了(&Q)"
        '
        'mniEdit
        '
        Me.mniEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniMode, Me.ToolStripMenuItem5, Me.mniCut, Me.mniCopy, Me.mniPaste, Me.ToolStripMenuItem6, Me.mniSearch})
        Me.mniEdit.Name = "mniEdit"
        Me.mniEdit.Size = New System.Drawing.Size(61, 22)
        Me.mniEdit.Text = "編集(&E)"
        '
        'mniMode
        '
        Me.mniMode.CheckOnClick = True
        Me.mniMode.Image = CType(resources.GetObject("mniMode.Image"), System.Drawing.Image)
        Me.mniMode.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mniMode.Name = "mniMode"
        Me.mniMode.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.mniMode.Size = New System.Drawing.Size(232, 26)
        Me.mniMode.Text = "キリル入力モード"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(229, 6)
        '
        'mniCut
        '
        Me.mniCut.Image = CType(resources.GetObject("mniCut.Image"), System.Drawing.Image)
        Me.mniCut.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mniCut.Name = "mniCut"
        Me.mniCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mniCut.Size = New System.Drawing.Size(232, 26)
        Me.mniCut.Text = "切り取り(&X)"
        '
        'mniCopy
        '
        Me.mniCopy.Image = CType(resources.GetObject("mniCopy.Image"), System.Drawing.Image)
        Me.mniCopy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mniCopy.Name = "mniCopy"
        Me.mniCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mniCopy.Size = New System.Drawing.Size(232, 26)
        Me.mniCopy.Text = "コピー(&C)"
        '
        'mniPaste
        '
        Me.mniPaste.Image = CType(resources.GetObject("mniPaste.Image"), System.Drawing.Image)
        Me.mniPaste.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mniPaste.Name = "mniPaste"
        Me.mniPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mniPaste.Size = New System.Drawing.Size(232, 26)
        Me.mniPaste.Text = "貼り付け(&V)"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(229, 6)
        '
        'mniSearch
        '
        Me.mniSearch.Image = CType(resources.GetObject("mniSearch.Image"), System.Drawing.Image)
        Me.mniSearch.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mniSearch.Name = "mniSearch"
        Me.mniSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.mniSearch.Size = New System.Drawing.Size(232, 26)
        Me.mniSearch.Text = "&Google.ruで検索..."
        '
        'mniView
        '
        Me.mniView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniToolbar, Me.mniStatusbar, Me.ToolStripMenuItem7, Me.mniWrap})
        Me.mniView.Name = "mniView"
        Me.mniView.Size = New System.Drawing.Size(62, 22)
        Me.mniView.Text = "表示(&V)"
        '
        'mniToolbar
        '
        Me.mniToolbar.Checked = True
        Me.mniToolbar.CheckOnClick = True
        Me.mniToolbar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mniToolbar.Name = "mniToolbar"
        Me.mniToolbar.Size = New System.Drawing.Size(160, 22)
        Me.mniToolbar.Text = "ツールバー"
        '
        'mniStatusbar
        '
        Me.mniStatusbar.Checked = True
        Me.mniStatusbar.CheckOnClick = True
        Me.mniStatusbar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mniStatusbar.Name = "mniStatusbar"
        Me.mniStatusbar.Size = New System.Drawing.Size(160, 22)
        Me.mniStatusbar.Text = "ステータスバー"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(157, 6)
        '
        'mniWrap
        '
        Me.mniWrap.CheckOnClick = True
        Me.mniWrap.Name = "mniWrap"
        Me.mniWrap.Size = New System.Drawing.Size(160, 22)
        Me.mniWrap.Text = "右端で折り返し"
        '
        'mniTool
        '
        Me.mniTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniConfig})
        Me.mniTool.Name = "mniTool"
        Me.mniTool.Size = New System.Drawing.Size(74, 22)
        Me.mniTool.Text = "ツール(&T)"
        '
        'mniConfig
        '
        Me.mniConfig.Image = CType(resources.GetObject("mniConfig.Image"), System.Drawing.Image)
        Me.mniConfig.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mniConfig.Name = "mniConfig"
        Me.mniConfig.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mniConfig.Size = New System.Drawing.Size(179, 26)
        Me.mniConfig.Text = "設定(&F)..."
        '
        'mniHelp
        '
        Me.mniHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniOpenHelp})
        Me.mniHelp.Name = "mniHelp"
        Me.mniHelp.Size = New System.Drawing.Size(75, 22)
        Me.mniHelp.Text = "ヘルプ(&H)"
        '
        'mniOpenHelp
        '
        Me.mniOpenHelp.Image = CType(resources.GetObject("mniOpenHelp.Image"), System.Drawing.Image)
        Me.mniOpenHelp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mniOpenHelp.Name = "mniOpenHelp"
        Me.mniOpenHelp.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mniOpenHelp.Size = New System.Drawing.Size(169, 26)
        Me.mniOpenHelp.Text = "ヘルプ(&H)..."
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.BottomToolStripPanel
        '
        Me.ToolStripContainer1.BottomToolStripPanel.Controls.Add(Me.stsMain)
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.txtMain)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(524, 246)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.LeftToolStripPanelVisible = False
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 26)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.RightToolStripPanelVisible = False
        Me.ToolStripContainer1.Size = New System.Drawing.Size(524, 296)
        Me.ToolStripContainer1.TabIndex = 1
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.tlsMain)
        '
        'stsMain
        '
        Me.stsMain.AutoSize = False
        Me.stsMain.Dock = System.Windows.Forms.DockStyle.None
        Me.stsMain.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.stsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stlStringInfo, Me.stlCursorInfo, Me.stlMode, Me.stlFont, Me.stlKeys})
        Me.stsMain.Location = New System.Drawing.Point(0, 0)
        Me.stsMain.Name = "stsMain"
        Me.stsMain.ShowItemToolTips = True
        Me.stsMain.Size = New System.Drawing.Size(524, 23)
        Me.stsMain.TabIndex = 0
        '
        'stlStringInfo
        '
        Me.stlStringInfo.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.stlStringInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.stlStringInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.stlStringInfo.Name = "stlStringInfo"
        Me.stlStringInfo.Size = New System.Drawing.Size(4, 23)
        Me.stlStringInfo.ToolTipText = "カウント情報"
        '
        'stlCursorInfo
        '
        Me.stlCursorInfo.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.stlCursorInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.stlCursorInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.stlCursorInfo.Name = "stlCursorInfo"
        Me.stlCursorInfo.Size = New System.Drawing.Size(4, 23)
        Me.stlCursorInfo.ToolTipText = "カーソル位置"
        '
        'stlMode
        '
        Me.stlMode.AutoSize = False
        Me.stlMode.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.stlMode.DoubleClickEnabled = True
        Me.stlMode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stlMode.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.stlMode.Margin = New System.Windows.Forms.Padding(2)
        Me.stlMode.Name = "stlMode"
        Me.stlMode.Size = New System.Drawing.Size(60, 19)
        Me.stlMode.ToolTipText = "入力モード"
        '
        'stlFont
        '
        Me.stlFont.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.stlFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.stlFont.DoubleClickEnabled = True
        Me.stlFont.Margin = New System.Windows.Forms.Padding(0)
        Me.stlFont.Name = "stlFont"
        Me.stlFont.Size = New System.Drawing.Size(4, 23)
        Me.stlFont.ToolTipText = "フォント"
        '
        'stlKeys
        '
        Me.stlKeys.AutoSize = False
        Me.stlKeys.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.stlKeys.Margin = New System.Windows.Forms.Padding(0)
        Me.stlKeys.Name = "stlKeys"
        Me.stlKeys.Size = New System.Drawing.Size(120, 23)
        Me.stlKeys.Text = "NUM"
        Me.stlKeys.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stlKeys.ToolTipText = "ロックキー状態"
        '
        'txtMain
        '
        Me.txtMain.AcceptsTab = True
        Me.txtMain.AllowDrop = True
        Me.txtMain.AutoWordSelection = True
        Me.txtMain.ContextMenuStrip = Me.cmsMain
        Me.txtMain.DetectUrls = False
        Me.txtMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMain.Location = New System.Drawing.Point(0, 0)
        Me.txtMain.Name = "txtMain"
        Me.txtMain.Size = New System.Drawing.Size(524, 246)
        Me.txtMain.TabIndex = 0
        Me.txtMain.Text = ""
        Me.txtMain.WordWrap = False
        '
        'cmsMain
        '
        Me.cmsMain.Name = "cmsMain"
        Me.cmsMain.Size = New System.Drawing.Size(61, 4)
        '
        'tlsMain
        '
        Me.tlsMain.Dock = System.Windows.Forms.DockStyle.None
        Me.tlsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnOpen, Me.btnSave, Me.ToolStripSeparator1, Me.btnPrint, Me.ToolStripSeparator2, Me.btnCut, Me.btnCopy, Me.btnPaste, Me.btnSearch, Me.ToolStripSeparator3, Me.btnConfig, Me.ToolStripSeparator4, Me.btnHelp, Me.tslVer, Me.tslLink})
        Me.tlsMain.Location = New System.Drawing.Point(0, 0)
        Me.tlsMain.Name = "tlsMain"
        Me.tlsMain.Size = New System.Drawing.Size(524, 27)
        Me.tlsMain.Stretch = True
        Me.tlsMain.TabIndex = 0
        '
        'btnNew
        '
        Me.btnNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(24, 24)
        Me.btnNew.Text = "新規"
        '
        'btnOpen
        '
        Me.btnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(24, 24)
        Me.btnOpen.Text = "開く"
        '
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(23, 24)
        Me.btnSave.Text = "保存"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'btnPrint
        '
        Me.btnPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(24, 24)
        Me.btnPrint.Text = "印刷"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'btnCut
        '
        Me.btnCut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCut.Enabled = False
        Me.btnCut.Image = CType(resources.GetObject("btnCut.Image"), System.Drawing.Image)
        Me.btnCut.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCut.Name = "btnCut"
        Me.btnCut.Size = New System.Drawing.Size(24, 24)
        Me.btnCut.Text = "切り取り"
        '
        'btnCopy
        '
        Me.btnCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCopy.Enabled = False
        Me.btnCopy.Image = CType(resources.GetObject("btnCopy.Image"), System.Drawing.Image)
        Me.btnCopy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(24, 24)
        Me.btnCopy.Text = "コピー"
        '
        'btnPaste
        '
        Me.btnPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPaste.Image = CType(resources.GetObject("btnPaste.Image"), System.Drawing.Image)
        Me.btnPaste.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(24, 24)
        Me.btnPaste.Text = "貼り付け"
        '
        'btnSearch
        '
        Me.btnSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSearch.Enabled = False
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(24, 24)
        Me.btnSearch.Text = "Google.ruで検索"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'btnConfig
        '
        Me.btnConfig.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnConfig.Image = CType(resources.GetObject("btnConfig.Image"), System.Drawing.Image)
        Me.btnConfig.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnConfig.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.Size = New System.Drawing.Size(24, 24)
        Me.btnConfig.Text = "設定"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        '
        'btnHelp
        '
        Me.btnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(24, 24)
        Me.btnHelp.Text = "ヘルプ"
        '
        'tslVer
        '
        Me.tslVer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslVer.Name = "tslVer"
        Me.tslVer.Size = New System.Drawing.Size(58, 24)
        Me.tslVer.Text = "ver.2.0.1"
        Me.tslVer.ToolTipText = "バージョン"
        '
        'tslLink
        '
        Me.tslLink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslLink.IsLink = True
        Me.tslLink.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.tslLink.Name = "tslLink"
        Me.tslLink.Size = New System.Drawing.Size(82, 24)
        Me.tslLink.Text = "Sample Studio"
        Me.tslLink.ToolTipText = "作者Web"
        '
        'fdlFont
        '
        Me.fdlFont.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fdlFont.FontMustExist = True
        Me.fdlFont.ShowEffects = False
        '
        'hpvHelp
        '
        Me.hpvHelp.HelpNamespace = ".\ElveRix.chm"
        '
        'sfdSave
        '
        Me.sfdSave.Filter = "すべてのファイル(*.*)|*.*"
        '
        'prdPrint
        '
        Me.prdPrint.AllowPrintToFile = False
        Me.prdPrint.Document = Me.pdcDoc
        Me.prdPrint.UseEXDialog = True
        '
        'pdcDoc
        '
        Me.pdcDoc.DocumentName = ""
        '
        'psdPrintConfig
        '
        Me.psdPrintConfig.Document = Me.pdcDoc
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(524, 322)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Controls.Add(Me.mnsMain)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnsMain
        Me.Name = "frmMain"
        Me.Text = "ElveRix"
        Me.mnsMain.ResumeLayout(False)
        Me.mnsMain.PerformLayout()
        Me.ToolStripContainer1.BottomToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.stsMain.ResumeLayout(False)
        Me.stsMain.PerformLayout()
        Me.tlsMain.ResumeLayout(False)
        Me.tlsMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnsMain As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents stsMain As System.Windows.Forms.StatusStrip
    Friend WithEvents tlsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents cmsMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mniFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents stlStringInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stlMode As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stlFont As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stlKeys As ElveRix.LockKeyStat
    Friend WithEvents btnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCut As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPaste As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnConfig As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslVer As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslLink As System.Windows.Forms.ToolStripLabel
    Friend WithEvents mniNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mniSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mniPrintConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mniRecentFiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mniQuit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniRFNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fdlFont As System.Windows.Forms.FontDialog
    Friend WithEvents txtMain As System.Windows.Forms.RichTextBox
    Friend WithEvents stlCursorInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mniMode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mniCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mniSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniToolbar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniStatusbar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mniWrap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniOpenHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents hpvHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents ofdOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sfdSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents prdPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents psdPrintConfig As System.Windows.Forms.PageSetupDialog
    Friend WithEvents pdcDoc As System.Drawing.Printing.PrintDocument

End Class
