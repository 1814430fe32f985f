Partial Class frmMain
    Inherits DevComponents.DotNetBar.Metro.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim NumericIndicator1 As DevComponents.Instrumentation.NumericIndicator = New DevComponents.Instrumentation.NumericIndicator()
        Dim NumericIndicator2 As DevComponents.Instrumentation.NumericIndicator = New DevComponents.Instrumentation.NumericIndicator()
        Dim NumericIndicator3 As DevComponents.Instrumentation.NumericIndicator = New DevComponents.Instrumentation.NumericIndicator()
        Dim NumericIndicator4 As DevComponents.Instrumentation.NumericIndicator = New DevComponents.Instrumentation.NumericIndicator()
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl()
        Me.tpAddresses = New DevComponents.DotNetBar.TabControlPanel()
        Me.DataGrid = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.Bar2 = New DevComponents.DotNetBar.Bar()
        Me.btnOpenAddFile = New DevComponents.DotNetBar.ButtonItem()
        Me.txtAddressFile = New DevComponents.DotNetBar.TextBoxItem()
        Me.txtRecords = New DevComponents.DotNetBar.TextBoxItem()
        Me.btnColumns = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCloseAddGrid = New DevComponents.DotNetBar.ButtonItem()
        Me.btnAddOk = New DevComponents.DotNetBar.ButtonItem()
        Me.tabAddresses = New DevComponents.DotNetBar.TabItem()
        Me.tpMessage = New DevComponents.DotNetBar.TabControlPanel()
        Me.RTB = New System.Windows.Forms.WebBrowser()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtSubject = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblFileName = New DevComponents.DotNetBar.LabelX()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.cmdNew = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdOpen = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdEdit = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdPreview = New DevComponents.DotNetBar.ButtonItem()
        Me.radHTML = New DevComponents.DotNetBar.CheckBoxItem()
        Me.radText = New DevComponents.DotNetBar.CheckBoxItem()
        Me.cboAttachments = New DevComponents.DotNetBar.ComboBoxItem()
        Me.cmdAddAttachment = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdDeleteAttachment = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCloseMsg = New DevComponents.DotNetBar.ButtonItem()
        Me.btnMsgOk = New DevComponents.DotNetBar.ButtonItem()
        Me.tabMessage = New DevComponents.DotNetBar.TabItem()
        Me.tpSettings = New DevComponents.DotNetBar.TabControlPanel()
        Me.PanelSettings = New System.Windows.Forms.Panel()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtSMTP = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.txtPort = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chkSSL = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.txtFrom = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.txtName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.radNone = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.radPassword = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.txtUsername = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.txtPassword = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.GroupPanel5 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.txtImageURL = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.txtHTMLURL = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.GroupPanel7 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.cboBatch = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem64 = New DevComponents.Editors.ComboItem()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.cboWait = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem8 = New DevComponents.Editors.ComboItem()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.chkSMTPWait = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel9 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.chkDelivery = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkNonDelivery = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkRead = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Bar3 = New DevComponents.DotNetBar.Bar()
        Me.cboSettings = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ControlContainerItem3 = New DevComponents.DotNetBar.ControlContainerItem()
        Me.radNewSettings = New DevComponents.DotNetBar.CheckBoxItem()
        Me.radEditSettings = New DevComponents.DotNetBar.CheckBoxItem()
        Me.txtSetName = New DevComponents.DotNetBar.TextBoxItem()
        Me.btnSaveSettings = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDeleteSet = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSendTest = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.btnSettingsOk = New DevComponents.DotNetBar.ButtonItem()
        Me.tabSettings = New DevComponents.DotNetBar.TabItem()
        Me.tpSend = New DevComponents.DotNetBar.TabControlPanel()
        Me.PanelSend = New System.Windows.Forms.Panel()
        Me.GroupPanel6 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.progressSteps2 = New DevComponents.DotNetBar.ProgressSteps()
        Me.chkAddresses = New DevComponents.DotNetBar.StepItem()
        Me.chkMessage = New DevComponents.DotNetBar.StepItem()
        Me.chkSettings = New DevComponents.DotNetBar.StepItem()
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.gCounter = New DevComponents.Instrumentation.GaugeControl()
        Me.GroupPanel8 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.gTotalMsgs = New DevComponents.Instrumentation.GaugeControl()
        Me.Panel = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.gErrors = New DevComponents.Instrumentation.GaugeControl()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.ReflectionImage2 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.PanelWaiting = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.WaitFor = New DevComponents.Instrumentation.GaugeControl()
        Me.Bar4 = New DevComponents.DotNetBar.Bar()
        Me.btnOpenDef = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSaveDef = New DevComponents.DotNetBar.ButtonItem()
        Me.btnStart = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPause = New DevComponents.DotNetBar.ButtonItem()
        Me.btnStop = New DevComponents.DotNetBar.ButtonItem()
        Me.tabSend = New DevComponents.DotNetBar.TabItem()
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.PanelMerge = New DevComponents.DotNetBar.PanelEx()
        Me.ReflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.lblMergeFile = New DevComponents.DotNetBar.LabelX()
        Me.MergeGrid = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.UtilDataGrid = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.Bar6 = New DevComponents.DotNetBar.Bar()
        Me.btnUtilOpen = New DevComponents.DotNetBar.ButtonItem()
        Me.chkUtilHeaderRow = New DevComponents.DotNetBar.CheckBoxItem()
        Me.chkMerge = New DevComponents.DotNetBar.CheckBoxItem()
        Me.txtUtilFileName = New DevComponents.DotNetBar.TextBoxItem()
        Me.txtUtilRecs = New DevComponents.DotNetBar.TextBoxItem()
        Me.btnSplitFile = New DevComponents.DotNetBar.ButtonItem()
        Me.btnFilter = New DevComponents.DotNetBar.ButtonItem()
        Me.btnUtilSave = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPrint = New DevComponents.DotNetBar.ButtonItem()
        Me.btnMerge = New DevComponents.DotNetBar.ButtonItem()
        Me.btnUtilClose = New DevComponents.DotNetBar.ButtonItem()
        Me.tabUtils = New DevComponents.DotNetBar.TabItem()
        Me.tpLog = New DevComponents.DotNetBar.TabControlPanel()
        Me.LogGrid = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.Bar5 = New DevComponents.DotNetBar.Bar()
        Me.btnSaveLog = New DevComponents.DotNetBar.ButtonItem()
        Me.btnErrorRows = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPrintLog = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem2 = New DevComponents.DotNetBar.LabelItem()
        Me.btnClearLog = New DevComponents.DotNetBar.ButtonItem()
        Me.tabLog = New DevComponents.DotNetBar.TabItem()
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.HistoryGrid = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.Bar7 = New DevComponents.DotNetBar.Bar()
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem3 = New DevComponents.DotNetBar.LabelItem()
        Me.btnClearHistory = New DevComponents.DotNetBar.ButtonItem()
        Me.tabHistory = New DevComponents.DotNetBar.TabItem()
        Me.TabControlPanel6 = New DevComponents.DotNetBar.TabControlPanel()
        Me.PanelHelp = New DevComponents.DotNetBar.PanelEx()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ReflectionLabel1 = New DevComponents.DotNetBar.Controls.ReflectionLabel()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.lblBuild = New DevComponents.DotNetBar.LabelX()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.tabHelp = New DevComponents.DotNetBar.TabItem()
        Me.SB = New DevComponents.DotNetBar.Metro.MetroStatusBar()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ControlContainerItem2 = New DevComponents.DotNetBar.ControlContainerItem()
        Me.lblMessage = New DevComponents.DotNetBar.LabelItem()
        Me.lblTrial = New DevComponents.DotNetBar.Controls.ReflectionLabel()
        Me.ControlContainerItem1 = New DevComponents.DotNetBar.ControlContainerItem()
        Me.btnTheme = New DevComponents.DotNetBar.ButtonItem()
        Me.cmColumns = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SortA = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortD = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnFirstRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnLastRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmUtils = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnFind = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtFind = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmMerge = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalloonTip1 = New DevComponents.DotNetBar.BalloonTip()
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.oFD = New System.Windows.Forms.OpenFileDialog()
        Me.oSD = New System.Windows.Forms.SaveFileDialog()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MergeGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UtilDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistoryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.tpAddresses.SuspendLayout()
        Me.tpMessage.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        Me.tpSettings.SuspendLayout()
        Me.PanelSettings.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
        Me.GroupPanel5.SuspendLayout()
        Me.GroupPanel7.SuspendLayout()
        Me.GroupPanel9.SuspendLayout()
        Me.tpSend.SuspendLayout()
        Me.PanelSend.SuspendLayout()
        Me.GroupPanel6.SuspendLayout()
        Me.GroupPanel4.SuspendLayout()
        Me.GroupPanel8.SuspendLayout()
        Me.Panel.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        Me.PanelWaiting.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.PanelMerge.SuspendLayout()
        Me.tpLog.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.TabControlPanel6.SuspendLayout()
        Me.PanelHelp.SuspendLayout()
        Me.cmColumns.SuspendLayout()
        Me.cmUtils.SuspendLayout()
        Me.cmMerge.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpAddresses)
        Me.TabControl1.Controls.Add(Me.tpMessage)
        Me.TabControl1.Controls.Add(Me.tpSettings)
        Me.TabControl1.Controls.Add(Me.tpSend)
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Controls.Add(Me.tpLog)
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Controls.Add(Me.TabControlPanel6)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(1000, 676)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.Tabs.Add(Me.tabAddresses)
        Me.TabControl1.Tabs.Add(Me.tabMessage)
        Me.TabControl1.Tabs.Add(Me.tabSettings)
        Me.TabControl1.Tabs.Add(Me.tabSend)
        Me.TabControl1.Tabs.Add(Me.tabUtils)
        Me.TabControl1.Tabs.Add(Me.tabLog)
        Me.TabControl1.Tabs.Add(Me.tabHistory)
        Me.TabControl1.Tabs.Add(Me.tabHelp)
        '
        'tpAddresses
        '
        Me.tpAddresses.Controls.Add(Me.DataGrid)
        Me.tpAddresses.Controls.Add(Me.Bar2)
        Me.tpAddresses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpAddresses.Location = New System.Drawing.Point(0, 26)
        Me.tpAddresses.Name = "tpAddresses"
        Me.tpAddresses.Size = New System.Drawing.Size(1000, 650)
        Me.tpAddresses.TabIndex = 1
        Me.tpAddresses.TabItem = Me.tabAddresses
        '
        'DataGrid
        '
        Me.DataGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid.Location = New System.Drawing.Point(0, 28)
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.Size = New System.Drawing.Size(1000, 622)
        Me.DataGrid.TabIndex = 1
        '
        'Bar2
        '
        Me.Bar2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnOpenAddFile, Me.txtAddressFile, Me.txtRecords, Me.btnColumns, Me.btnCloseAddGrid, Me.btnAddOk})
        Me.Bar2.Location = New System.Drawing.Point(0, 0)
        Me.Bar2.Name = "Bar2"
        Me.Bar2.Size = New System.Drawing.Size(1000, 28)
        Me.Bar2.Stretch = True
        Me.Bar2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.Bar2.TabIndex = 0
        Me.Bar2.TabStop = False
        Me.Bar2.Text = "Bar2"
        '
        'btnOpenAddFile
        '
        Me.btnOpenAddFile.Name = "btnOpenAddFile"
        Me.btnOpenAddFile.Text = "Open List"
        Me.btnOpenAddFile.Tooltip = "Open an address list (.csv or .txt)"
        '
        'txtAddressFile
        '
        Me.txtAddressFile.Name = "txtAddressFile"
        '
        'txtRecords
        '
        Me.txtRecords.Name = "txtRecords"
        '
        'btnColumns
        '
        Me.btnColumns.BeginGroup = True
        Me.btnColumns.Enabled = False
        Me.btnColumns.Name = "btnColumns"
        Me.btnColumns.Text = "Columns"
        Me.btnColumns.Tooltip = "Choose the e-mail column"
        '
        'btnCloseAddGrid
        '
        Me.btnCloseAddGrid.Enabled = False
        Me.btnCloseAddGrid.Name = "btnCloseAddGrid"
        Me.btnCloseAddGrid.Text = "Close"
        Me.btnCloseAddGrid.Tooltip = "Close the address list"
        '
        'btnAddOk
        '
        Me.btnAddOk.BeginGroup = True
        Me.btnAddOk.Enabled = False
        Me.btnAddOk.Name = "btnAddOk"
        Me.btnAddOk.Text = "Next >"
        '
        'tabAddresses
        '
        Me.tabAddresses.AttachedControl = Me.tpAddresses
        Me.tabAddresses.Name = "tabAddresses"
        Me.tabAddresses.Text = "Addresses"
        '
        'tpMessage
        '
        Me.tpMessage.Controls.Add(Me.RTB)
        Me.tpMessage.Controls.Add(Me.txtMessage)
        Me.tpMessage.Controls.Add(Me.PanelEx3)
        Me.tpMessage.Controls.Add(Me.Bar1)
        Me.tpMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpMessage.Location = New System.Drawing.Point(0, 26)
        Me.tpMessage.Name = "tpMessage"
        Me.tpMessage.Size = New System.Drawing.Size(1000, 650)
        Me.tpMessage.TabIndex = 2
        Me.tpMessage.TabItem = Me.tabMessage
        '
        'RTB
        '
        Me.RTB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RTB.Location = New System.Drawing.Point(0, 88)
        Me.RTB.MinimumSize = New System.Drawing.Size(20, 20)
        Me.RTB.Name = "RTB"
        Me.RTB.Size = New System.Drawing.Size(1000, 562)
        Me.RTB.TabIndex = 2
        '
        'txtMessage
        '
        Me.txtMessage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessage.Location = New System.Drawing.Point(0, 88)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtMessage.Size = New System.Drawing.Size(1000, 562)
        Me.txtMessage.TabIndex = 3
        Me.txtMessage.Visible = False
        '
        'PanelEx3
        '
        Me.PanelEx3.Controls.Add(Me.LabelX1)
        Me.PanelEx3.Controls.Add(Me.txtSubject)
        Me.PanelEx3.Controls.Add(Me.lblFileName)
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx3.Location = New System.Drawing.Point(0, 28)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(1000, 60)
        Me.PanelEx3.TabIndex = 1
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(10, 6)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(70, 22)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Subject:"
        '
        'txtSubject
        '
        Me.txtSubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubject.Location = New System.Drawing.Point(85, 6)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(900, 22)
        Me.txtSubject.TabIndex = 1
        Me.txtSubject.WatermarkText = "Subject of the message"
        '
        'lblFileName
        '
        Me.lblFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFileName.Location = New System.Drawing.Point(85, 32)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(900, 22)
        Me.lblFileName.TabIndex = 2
        '
        'Bar1
        '
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.cmdNew, Me.cmdOpen, Me.cmdEdit, Me.cmdPreview, Me.radHTML, Me.radText, Me.cboAttachments, Me.cmdAddAttachment, Me.cmdDeleteAttachment, Me.btnCloseMsg, Me.btnMsgOk})
        Me.Bar1.Location = New System.Drawing.Point(0, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(1000, 28)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.Bar1.TabIndex = 0
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'cmdNew
        '
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Text = "New"
        Me.cmdNew.Tooltip = "Write a new message"
        '
        'cmdOpen
        '
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Text = "Open"
        Me.cmdOpen.Tooltip = "Open a message file"
        '
        'cmdEdit
        '
        Me.cmdEdit.Enabled = False
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Text = "Edit"
        Me.cmdEdit.Tooltip = "Edit the message"
        '
        'cmdPreview
        '
        Me.cmdPreview.Enabled = False
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Text = "Preview"
        Me.cmdPreview.Tooltip = "Preview the message merged with the current address"
        '
        'radHTML
        '
        Me.radHTML.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.radHTML.Checked = True
        Me.radHTML.Name = "radHTML"
        Me.radHTML.Text = "HTML"
        '
        'radText
        '
        Me.radText.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.radText.Name = "radText"
        Me.radText.Text = "Text"
        '
        'cboAttachments
        '
        Me.cboAttachments.ComboWidth = 220
        Me.cboAttachments.DropDownWidth = 400
        Me.cboAttachments.ItemHeight = 17
        Me.cboAttachments.Name = "cboAttachments"
        '
        'cmdAddAttachment
        '
        Me.cmdAddAttachment.Name = "cmdAddAttachment"
        Me.cmdAddAttachment.Text = "Attach"
        Me.cmdAddAttachment.Tooltip = "Add an attachment"
        '
        'cmdDeleteAttachment
        '
        Me.cmdDeleteAttachment.Name = "cmdDeleteAttachment"
        Me.cmdDeleteAttachment.Text = "Remove"
        Me.cmdDeleteAttachment.Tooltip = "Delete the selected attachment"
        '
        'btnCloseMsg
        '
        Me.btnCloseMsg.BeginGroup = True
        Me.btnCloseMsg.Enabled = False
        Me.btnCloseMsg.Name = "btnCloseMsg"
        Me.btnCloseMsg.Text = "Close"
        Me.btnCloseMsg.Tooltip = "Close the message"
        '
        'btnMsgOk
        '
        Me.btnMsgOk.BeginGroup = True
        Me.btnMsgOk.Name = "btnMsgOk"
        Me.btnMsgOk.Text = "Next >"
        '
        'tabMessage
        '
        Me.tabMessage.AttachedControl = Me.tpMessage
        Me.tabMessage.Name = "tabMessage"
        Me.tabMessage.Text = "Message"
        '
        'tpSettings
        '
        Me.tpSettings.Controls.Add(Me.PanelSettings)
        Me.tpSettings.Controls.Add(Me.Bar3)
        Me.tpSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpSettings.Location = New System.Drawing.Point(0, 26)
        Me.tpSettings.Name = "tpSettings"
        Me.tpSettings.Size = New System.Drawing.Size(1000, 650)
        Me.tpSettings.TabIndex = 3
        Me.tpSettings.TabItem = Me.tabSettings
        '
        'PanelSettings
        '
        Me.PanelSettings.Controls.Add(Me.GroupPanel1)
        Me.PanelSettings.Controls.Add(Me.GroupPanel2)
        Me.PanelSettings.Controls.Add(Me.GroupPanel3)
        Me.PanelSettings.Controls.Add(Me.GroupPanel5)
        Me.PanelSettings.Controls.Add(Me.GroupPanel7)
        Me.PanelSettings.Controls.Add(Me.GroupPanel9)
        Me.PanelSettings.Location = New System.Drawing.Point(150, 110)
        Me.PanelSettings.Name = "PanelSettings"
        Me.PanelSettings.Size = New System.Drawing.Size(700, 350)
        Me.PanelSettings.TabIndex = 1
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Controls.Add(Me.LabelX6)
        Me.GroupPanel1.Controls.Add(Me.txtSMTP)
        Me.GroupPanel1.Controls.Add(Me.LabelX7)
        Me.GroupPanel1.Controls.Add(Me.txtPort)
        Me.GroupPanel1.Controls.Add(Me.chkSSL)
        Me.GroupPanel1.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(345, 110)
        Me.GroupPanel1.TabIndex = 0
        Me.GroupPanel1.Text = "SMTP Server"
        '
        'LabelX6
        '
        Me.LabelX6.Location = New System.Drawing.Point(8, 8)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(80, 22)
        Me.LabelX6.TabIndex = 0
        Me.LabelX6.Text = "Host:"
        '
        'txtSMTP
        '
        Me.txtSMTP.Location = New System.Drawing.Point(95, 8)
        Me.txtSMTP.Name = "txtSMTP"
        Me.txtSMTP.Size = New System.Drawing.Size(235, 22)
        Me.txtSMTP.TabIndex = 1
        Me.txtSMTP.WatermarkText = "smtp.example.com"
        '
        'LabelX7
        '
        Me.LabelX7.Location = New System.Drawing.Point(8, 40)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(80, 22)
        Me.LabelX7.TabIndex = 2
        Me.LabelX7.Text = "Port:"
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(95, 40)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(60, 22)
        Me.txtPort.TabIndex = 3
        '
        'chkSSL
        '
        Me.chkSSL.Location = New System.Drawing.Point(175, 40)
        Me.chkSSL.Name = "chkSSL"
        Me.chkSSL.Size = New System.Drawing.Size(150, 22)
        Me.chkSSL.TabIndex = 4
        Me.chkSSL.Text = "Use SSL"
        '
        'GroupPanel2
        '
        Me.GroupPanel2.Controls.Add(Me.LabelX10)
        Me.GroupPanel2.Controls.Add(Me.txtFrom)
        Me.GroupPanel2.Controls.Add(Me.LabelX11)
        Me.GroupPanel2.Controls.Add(Me.txtName)
        Me.GroupPanel2.Location = New System.Drawing.Point(355, 0)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(345, 110)
        Me.GroupPanel2.TabIndex = 1
        Me.GroupPanel2.Text = "Sender"
        '
        'LabelX10
        '
        Me.LabelX10.Location = New System.Drawing.Point(8, 8)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(80, 22)
        Me.LabelX10.TabIndex = 0
        Me.LabelX10.Text = "From:"
        '
        'txtFrom
        '
        Me.txtFrom.Location = New System.Drawing.Point(95, 8)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(235, 22)
        Me.txtFrom.TabIndex = 1
        Me.txtFrom.WatermarkText = "you@example.com"
        '
        'LabelX11
        '
        Me.LabelX11.Location = New System.Drawing.Point(8, 40)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(80, 22)
        Me.LabelX11.TabIndex = 2
        Me.LabelX11.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(95, 40)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(235, 22)
        Me.txtName.TabIndex = 3
        '
        'GroupPanel3
        '
        Me.GroupPanel3.Controls.Add(Me.radNone)
        Me.GroupPanel3.Controls.Add(Me.radPassword)
        Me.GroupPanel3.Controls.Add(Me.LabelX8)
        Me.GroupPanel3.Controls.Add(Me.txtUsername)
        Me.GroupPanel3.Controls.Add(Me.LabelX9)
        Me.GroupPanel3.Controls.Add(Me.txtPassword)
        Me.GroupPanel3.Location = New System.Drawing.Point(0, 120)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(345, 110)
        Me.GroupPanel3.TabIndex = 2
        Me.GroupPanel3.Text = "Authentication"
        '
        'radNone
        '
        Me.radNone.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.radNone.Checked = True
        Me.radNone.Location = New System.Drawing.Point(8, 4)
        Me.radNone.Name = "radNone"
        Me.radNone.Size = New System.Drawing.Size(80, 22)
        Me.radNone.TabIndex = 0
        Me.radNone.Text = "None"
        '
        'radPassword
        '
        Me.radPassword.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.radPassword.Location = New System.Drawing.Point(95, 4)
        Me.radPassword.Name = "radPassword"
        Me.radPassword.Size = New System.Drawing.Size(120, 22)
        Me.radPassword.TabIndex = 1
        Me.radPassword.Text = "Password"
        '
        'LabelX8
        '
        Me.LabelX8.Location = New System.Drawing.Point(8, 34)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(80, 22)
        Me.LabelX8.TabIndex = 2
        Me.LabelX8.Text = "Username:"
        '
        'txtUsername
        '
        Me.txtUsername.Enabled = False
        Me.txtUsername.Location = New System.Drawing.Point(95, 34)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(235, 22)
        Me.txtUsername.TabIndex = 3
        '
        'LabelX9
        '
        Me.LabelX9.Location = New System.Drawing.Point(8, 64)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(80, 22)
        Me.LabelX9.TabIndex = 4
        Me.LabelX9.Text = "Password:"
        '
        'txtPassword
        '
        Me.txtPassword.ButtonCustom.Image = Global.ezMailer.My.Resources.Resources.unlock.ToBitmap()
        Me.txtPassword.ButtonCustom.Visible = True
        Me.txtPassword.Enabled = False
        Me.txtPassword.Location = New System.Drawing.Point(95, 64)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(235, 22)
        Me.txtPassword.TabIndex = 5
        '
        'GroupPanel5
        '
        Me.GroupPanel5.Controls.Add(Me.LabelX13)
        Me.GroupPanel5.Controls.Add(Me.txtImageURL)
        Me.GroupPanel5.Controls.Add(Me.LabelX15)
        Me.GroupPanel5.Controls.Add(Me.txtHTMLURL)
        Me.GroupPanel5.Location = New System.Drawing.Point(355, 120)
        Me.GroupPanel5.Name = "GroupPanel5"
        Me.GroupPanel5.Size = New System.Drawing.Size(345, 110)
        Me.GroupPanel5.TabIndex = 3
        Me.GroupPanel5.Text = "Web Links"
        '
        'LabelX13
        '
        Me.LabelX13.Location = New System.Drawing.Point(8, 8)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(80, 22)
        Me.LabelX13.TabIndex = 0
        Me.LabelX13.Text = "Image URL:"
        '
        'txtImageURL
        '
        Me.txtImageURL.Location = New System.Drawing.Point(95, 8)
        Me.txtImageURL.Name = "txtImageURL"
        Me.txtImageURL.Size = New System.Drawing.Size(235, 22)
        Me.txtImageURL.TabIndex = 1
        Me.txtImageURL.WatermarkText = "Web folder of the message's images"
        '
        'LabelX15
        '
        Me.LabelX15.Location = New System.Drawing.Point(8, 40)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(80, 22)
        Me.LabelX15.TabIndex = 2
        Me.LabelX15.Text = "HTML Guide:"
        '
        'txtHTMLURL
        '
        Me.txtHTMLURL.Location = New System.Drawing.Point(95, 40)
        Me.txtHTMLURL.Name = "txtHTMLURL"
        Me.txtHTMLURL.Size = New System.Drawing.Size(235, 22)
        Me.txtHTMLURL.TabIndex = 3
        Me.txtHTMLURL.WatermarkText = "Address of an HTML guide"
        '
        'GroupPanel7
        '
        Me.GroupPanel7.Controls.Add(Me.LabelX2)
        Me.GroupPanel7.Controls.Add(Me.cboBatch)
        Me.GroupPanel7.Controls.Add(Me.LabelX3)
        Me.GroupPanel7.Controls.Add(Me.cboWait)
        Me.GroupPanel7.Controls.Add(Me.chkSMTPWait)
        Me.GroupPanel7.Location = New System.Drawing.Point(0, 240)
        Me.GroupPanel7.Name = "GroupPanel7"
        Me.GroupPanel7.Size = New System.Drawing.Size(345, 110)
        Me.GroupPanel7.TabIndex = 4
        Me.GroupPanel7.Text = "Batches"
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(8, 8)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(80, 22)
        Me.LabelX2.TabIndex = 0
        Me.LabelX2.Text = "Batch Size:"
        '
        'cboBatch
        '
        Me.cboBatch.DisplayMember = "Text"
        Me.cboBatch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBatch.Items.AddRange(New Object() {Me.ComboItem64, Me.ComboItem1, Me.ComboItem2, Me.ComboItem3})
        Me.cboBatch.SelectedIndex = 3
        Me.cboBatch.Location = New System.Drawing.Point(95, 8)
        Me.cboBatch.Name = "cboBatch"
        Me.cboBatch.Size = New System.Drawing.Size(80, 22)
        Me.cboBatch.TabIndex = 1
        '
        'ComboItem64
        '
        Me.ComboItem64.Text = "10"
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "25"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "50"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "100"
        '
        'LabelX3
        '
        Me.LabelX3.Location = New System.Drawing.Point(185, 8)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(80, 22)
        Me.LabelX3.TabIndex = 2
        Me.LabelX3.Text = "Wait (secs):"
        '
        'cboWait
        '
        Me.cboWait.DisplayMember = "Text"
        Me.cboWait.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWait.Items.AddRange(New Object() {Me.ComboItem8, Me.ComboItem7, Me.ComboItem4, Me.ComboItem5, Me.ComboItem6})
        Me.cboWait.SelectedIndex = 1
        Me.cboWait.Location = New System.Drawing.Point(265, 8)
        Me.cboWait.Name = "cboWait"
        Me.cboWait.Size = New System.Drawing.Size(65, 22)
        Me.cboWait.TabIndex = 3
        '
        'ComboItem8
        '
        Me.ComboItem8.Text = "0"
        '
        'ComboItem7
        '
        Me.ComboItem7.Text = "10"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "30"
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "60"
        '
        'ComboItem6
        '
        Me.ComboItem6.Text = "120"
        '
        'chkSMTPWait
        '
        Me.chkSMTPWait.Location = New System.Drawing.Point(8, 40)
        Me.chkSMTPWait.Name = "chkSMTPWait"
        Me.chkSMTPWait.Size = New System.Drawing.Size(320, 22)
        Me.chkSMTPWait.TabIndex = 4
        Me.chkSMTPWait.Text = "Wait for the SMTP server after each message"
        '
        'GroupPanel9
        '
        Me.GroupPanel9.Controls.Add(Me.chkDelivery)
        Me.GroupPanel9.Controls.Add(Me.chkNonDelivery)
        Me.GroupPanel9.Controls.Add(Me.chkRead)
        Me.GroupPanel9.Location = New System.Drawing.Point(355, 240)
        Me.GroupPanel9.Name = "GroupPanel9"
        Me.GroupPanel9.Size = New System.Drawing.Size(345, 110)
        Me.GroupPanel9.TabIndex = 5
        Me.GroupPanel9.Text = "Receipts"
        '
        'chkDelivery
        '
        Me.chkDelivery.Location = New System.Drawing.Point(8, 8)
        Me.chkDelivery.Name = "chkDelivery"
        Me.chkDelivery.Size = New System.Drawing.Size(320, 22)
        Me.chkDelivery.TabIndex = 0
        Me.chkDelivery.Text = "Delivery receipt"
        '
        'chkNonDelivery
        '
        Me.chkNonDelivery.Location = New System.Drawing.Point(8, 36)
        Me.chkNonDelivery.Name = "chkNonDelivery"
        Me.chkNonDelivery.Size = New System.Drawing.Size(320, 22)
        Me.chkNonDelivery.TabIndex = 1
        Me.chkNonDelivery.Text = "Non-delivery receipt"
        '
        'chkRead
        '
        Me.chkRead.Location = New System.Drawing.Point(8, 64)
        Me.chkRead.Name = "chkRead"
        Me.chkRead.Size = New System.Drawing.Size(320, 22)
        Me.chkRead.TabIndex = 2
        Me.chkRead.Text = "Read receipt"
        '
        'Bar3
        '
        Me.Bar3.Controls.Add(Me.cboSettings)
        Me.Bar3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar3.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ControlContainerItem3, Me.radNewSettings, Me.radEditSettings, Me.txtSetName, Me.btnSaveSettings, Me.btnDeleteSet, Me.btnSendTest, Me.LabelItem1, Me.btnSettingsOk})
        Me.Bar3.Location = New System.Drawing.Point(0, 0)
        Me.Bar3.Name = "Bar3"
        Me.Bar3.Size = New System.Drawing.Size(1000, 28)
        Me.Bar3.Stretch = True
        Me.Bar3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.Bar3.TabIndex = 0
        Me.Bar3.TabStop = False
        Me.Bar3.Text = "Bar3"
        '
        'cboSettings
        '
        Me.cboSettings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSettings.Location = New System.Drawing.Point(4, 3)
        Me.cboSettings.Name = "cboSettings"
        Me.cboSettings.Size = New System.Drawing.Size(200, 22)
        Me.cboSettings.TabIndex = 0
        '
        'ControlContainerItem3
        '
        Me.ControlContainerItem3.Control = Me.cboSettings
        Me.ControlContainerItem3.Name = "ControlContainerItem3"
        '
        'radNewSettings
        '
        Me.radNewSettings.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.radNewSettings.Name = "radNewSettings"
        Me.radNewSettings.Text = "New"
        '
        'radEditSettings
        '
        Me.radEditSettings.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.radEditSettings.Checked = True
        Me.radEditSettings.Name = "radEditSettings"
        Me.radEditSettings.Text = "Edit"
        '
        'txtSetName
        '
        Me.txtSetName.Name = "txtSetName"
        '
        'btnSaveSettings
        '
        Me.btnSaveSettings.Name = "btnSaveSettings"
        Me.btnSaveSettings.Text = "Save"
        Me.btnSaveSettings.Tooltip = "Save these settings under the name shown"
        '
        'btnDeleteSet
        '
        Me.btnDeleteSet.Name = "btnDeleteSet"
        Me.btnDeleteSet.Text = "Delete"
        Me.btnDeleteSet.Tooltip = "Delete the selected settings"
        '
        'btnSendTest
        '
        Me.btnSendTest.BeginGroup = True
        Me.btnSendTest.Name = "btnSendTest"
        Me.btnSendTest.Text = "Send Test"
        Me.btnSendTest.Tooltip = "Send a test message to the From address"
        '
        'LabelItem1
        '
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.Stretch = True
        '
        'btnSettingsOk
        '
        Me.btnSettingsOk.Name = "btnSettingsOk"
        Me.btnSettingsOk.Text = "Next >"
        '
        'tabSettings
        '
        Me.tabSettings.AttachedControl = Me.tpSettings
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Text = "Settings"
        '
        'tpSend
        '
        Me.tpSend.Controls.Add(Me.PanelSend)
        Me.tpSend.Controls.Add(Me.Bar4)
        Me.tpSend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpSend.Location = New System.Drawing.Point(0, 26)
        Me.tpSend.Name = "tpSend"
        Me.tpSend.Size = New System.Drawing.Size(1000, 650)
        Me.tpSend.TabIndex = 4
        Me.tpSend.TabItem = Me.tabSend
        '
        'PanelSend
        '
        Me.PanelSend.Controls.Add(Me.GroupPanel6)
        Me.PanelSend.Controls.Add(Me.GroupPanel4)
        Me.PanelSend.Controls.Add(Me.GroupPanel8)
        Me.PanelSend.Controls.Add(Me.Panel)
        Me.PanelSend.Controls.Add(Me.PanelEx2)
        Me.PanelSend.Controls.Add(Me.PanelWaiting)
        Me.PanelSend.Location = New System.Drawing.Point(170, 100)
        Me.PanelSend.Name = "PanelSend"
        Me.PanelSend.Size = New System.Drawing.Size(660, 410)
        Me.PanelSend.TabIndex = 1
        '
        'GroupPanel6
        '
        Me.GroupPanel6.Controls.Add(Me.progressSteps2)
        Me.GroupPanel6.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel6.Name = "GroupPanel6"
        Me.GroupPanel6.Size = New System.Drawing.Size(660, 90)
        Me.GroupPanel6.TabIndex = 0
        Me.GroupPanel6.Text = "Steps"
        '
        'progressSteps2
        '
        Me.progressSteps2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.chkAddresses, Me.chkMessage, Me.chkSettings})
        Me.progressSteps2.Location = New System.Drawing.Point(8, 8)
        Me.progressSteps2.Name = "progressSteps2"
        Me.progressSteps2.Size = New System.Drawing.Size(640, 50)
        Me.progressSteps2.TabIndex = 0
        '
        'chkAddresses
        '
        Me.chkAddresses.Name = "chkAddresses"
        Me.chkAddresses.Text = "Addresses"
        '
        'chkMessage
        '
        Me.chkMessage.Name = "chkMessage"
        Me.chkMessage.Text = "Message"
        '
        'chkSettings
        '
        Me.chkSettings.Name = "chkSettings"
        Me.chkSettings.Text = "Settings"
        '
        'GroupPanel4
        '
        Me.GroupPanel4.Controls.Add(Me.gCounter)
        Me.GroupPanel4.Location = New System.Drawing.Point(0, 100)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(210, 150)
        Me.GroupPanel4.TabIndex = 1
        Me.GroupPanel4.Text = "Sent"
        '
        'gCounter
        '
        NumericIndicator1.Name = "Indicator1"
        Me.gCounter.GaugeItems.Add(NumericIndicator1)
        Me.gCounter.Location = New System.Drawing.Point(8, 8)
        Me.gCounter.Name = "gCounter"
        Me.gCounter.Size = New System.Drawing.Size(190, 110)
        Me.gCounter.TabIndex = 0
        '
        'GroupPanel8
        '
        Me.GroupPanel8.Controls.Add(Me.gTotalMsgs)
        Me.GroupPanel8.Location = New System.Drawing.Point(225, 100)
        Me.GroupPanel8.Name = "GroupPanel8"
        Me.GroupPanel8.Size = New System.Drawing.Size(210, 150)
        Me.GroupPanel8.TabIndex = 2
        Me.GroupPanel8.Text = "Remaining"
        '
        'gTotalMsgs
        '
        NumericIndicator2.Name = "Indicator1"
        Me.gTotalMsgs.GaugeItems.Add(NumericIndicator2)
        Me.gTotalMsgs.Location = New System.Drawing.Point(8, 8)
        Me.gTotalMsgs.Name = "gTotalMsgs"
        Me.gTotalMsgs.Size = New System.Drawing.Size(190, 110)
        Me.gTotalMsgs.TabIndex = 0
        '
        'Panel
        '
        Me.Panel.Controls.Add(Me.gErrors)
        Me.Panel.Location = New System.Drawing.Point(450, 100)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(210, 150)
        Me.Panel.TabIndex = 3
        Me.Panel.Text = "Errors"
        '
        'gErrors
        '
        NumericIndicator3.Name = "Indicator1"
        Me.gErrors.GaugeItems.Add(NumericIndicator3)
        Me.gErrors.Location = New System.Drawing.Point(8, 8)
        Me.gErrors.Name = "gErrors"
        Me.gErrors.Size = New System.Drawing.Size(190, 110)
        Me.gErrors.TabIndex = 0
        '
        'PanelEx2
        '
        Me.PanelEx2.Controls.Add(Me.ReflectionImage2)
        Me.PanelEx2.Location = New System.Drawing.Point(0, 260)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(210, 150)
        Me.PanelEx2.TabIndex = 4
        '
        'ReflectionImage2
        '
        Me.ReflectionImage2.Image = Global.ezMailer.My.Resources.Resources.email
        Me.ReflectionImage2.Location = New System.Drawing.Point(55, 10)
        Me.ReflectionImage2.Name = "ReflectionImage2"
        Me.ReflectionImage2.Size = New System.Drawing.Size(100, 130)
        Me.ReflectionImage2.TabIndex = 0
        '
        'PanelWaiting
        '
        Me.PanelWaiting.Controls.Add(Me.WaitFor)
        Me.PanelWaiting.Location = New System.Drawing.Point(225, 260)
        Me.PanelWaiting.Name = "PanelWaiting"
        Me.PanelWaiting.Size = New System.Drawing.Size(210, 150)
        Me.PanelWaiting.TabIndex = 5
        Me.PanelWaiting.Text = "Next batch in (secs)"
        Me.PanelWaiting.Visible = False
        '
        'WaitFor
        '
        NumericIndicator4.Name = "Indicator1"
        Me.WaitFor.GaugeItems.Add(NumericIndicator4)
        Me.WaitFor.Location = New System.Drawing.Point(8, 8)
        Me.WaitFor.Name = "WaitFor"
        Me.WaitFor.Size = New System.Drawing.Size(190, 110)
        Me.WaitFor.TabIndex = 0
        '
        'Bar4
        '
        Me.Bar4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar4.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnOpenDef, Me.btnSaveDef, Me.btnStart, Me.btnPause, Me.btnStop})
        Me.Bar4.Location = New System.Drawing.Point(0, 0)
        Me.Bar4.Name = "Bar4"
        Me.Bar4.Size = New System.Drawing.Size(1000, 28)
        Me.Bar4.Stretch = True
        Me.Bar4.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.Bar4.TabIndex = 0
        Me.Bar4.TabStop = False
        Me.Bar4.Text = "Bar4"
        '
        'btnOpenDef
        '
        Me.btnOpenDef.Name = "btnOpenDef"
        Me.btnOpenDef.Text = "Open Definition"
        Me.btnOpenDef.Tooltip = "Open a saved definition (.def)"
        '
        'btnSaveDef
        '
        Me.btnSaveDef.Name = "btnSaveDef"
        Me.btnSaveDef.Text = "Save Definition"
        Me.btnSaveDef.Tooltip = "Save list, message and settings as a definition (.def)"
        '
        'btnStart
        '
        Me.btnStart.BeginGroup = True
        Me.btnStart.Enabled = False
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Text = "Start"
        Me.btnStart.Tooltip = "Start sending"
        '
        'btnPause
        '
        Me.btnPause.Enabled = False
        Me.btnPause.Name = "btnPause"
        Me.btnPause.Text = "Pause"
        '
        'btnStop
        '
        Me.btnStop.Enabled = False
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Text = "Stop"
        '
        'tabSend
        '
        Me.tabSend.AttachedControl = Me.tpSend
        Me.tabSend.Name = "tabSend"
        Me.tabSend.Text = "Send"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.PanelMerge)
        Me.TabControlPanel1.Controls.Add(Me.lblMergeFile)
        Me.TabControlPanel1.Controls.Add(Me.MergeGrid)
        Me.TabControlPanel1.Controls.Add(Me.UtilDataGrid)
        Me.TabControlPanel1.Controls.Add(Me.Bar6)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Size = New System.Drawing.Size(1000, 650)
        Me.TabControlPanel1.TabIndex = 5
        Me.TabControlPanel1.TabItem = Me.tabUtils
        '
        'PanelMerge
        '
        Me.PanelMerge.Controls.Add(Me.ReflectionImage1)
        Me.PanelMerge.Controls.Add(Me.LabelX4)
        Me.PanelMerge.Location = New System.Drawing.Point(330, 560)
        Me.PanelMerge.Name = "PanelMerge"
        Me.PanelMerge.Size = New System.Drawing.Size(340, 60)
        Me.PanelMerge.TabIndex = 4
        Me.PanelMerge.Visible = False
        '
        'ReflectionImage1
        '
        Me.ReflectionImage1.Image = Global.ezMailer.My.Resources.Resources.info482
        Me.ReflectionImage1.Location = New System.Drawing.Point(6, 6)
        Me.ReflectionImage1.Name = "ReflectionImage1"
        Me.ReflectionImage1.Size = New System.Drawing.Size(48, 48)
        Me.ReflectionImage1.TabIndex = 0
        '
        'LabelX4
        '
        Me.LabelX4.Location = New System.Drawing.Point(60, 6)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(274, 48)
        Me.LabelX4.TabIndex = 1
        Me.LabelX4.Text = "Line up the merge list's columns with the list above, then click Merge Lists."
        Me.LabelX4.WordWrap = True
        '
        'lblMergeFile
        '
        Me.lblMergeFile.Location = New System.Drawing.Point(0, 300)
        Me.lblMergeFile.Name = "lblMergeFile"
        Me.lblMergeFile.Size = New System.Drawing.Size(1000, 22)
        Me.lblMergeFile.TabIndex = 3
        Me.lblMergeFile.Visible = False
        '
        'MergeGrid
        '
        Me.MergeGrid.AllowUserToOrderColumns = True
        Me.MergeGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MergeGrid.Location = New System.Drawing.Point(0, 322)
        Me.MergeGrid.Name = "MergeGrid"
        Me.MergeGrid.Size = New System.Drawing.Size(1000, 200)
        Me.MergeGrid.TabIndex = 2
        Me.MergeGrid.Visible = False
        '
        'UtilDataGrid
        '
        Me.UtilDataGrid.Dock = System.Windows.Forms.DockStyle.Top
        Me.UtilDataGrid.Location = New System.Drawing.Point(0, 28)
        Me.UtilDataGrid.Name = "UtilDataGrid"
        Me.UtilDataGrid.Size = New System.Drawing.Size(1000, 600)
        Me.UtilDataGrid.TabIndex = 1
        '
        'Bar6
        '
        Me.Bar6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar6.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnUtilOpen, Me.chkUtilHeaderRow, Me.chkMerge, Me.txtUtilFileName, Me.txtUtilRecs, Me.btnSplitFile, Me.btnFilter, Me.btnUtilSave, Me.btnPrint, Me.btnMerge, Me.btnUtilClose})
        Me.Bar6.Location = New System.Drawing.Point(0, 0)
        Me.Bar6.Name = "Bar6"
        Me.Bar6.Size = New System.Drawing.Size(1000, 28)
        Me.Bar6.Stretch = True
        Me.Bar6.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.Bar6.TabIndex = 0
        Me.Bar6.TabStop = False
        Me.Bar6.Text = "Bar6"
        '
        'btnUtilOpen
        '
        Me.btnUtilOpen.Name = "btnUtilOpen"
        Me.btnUtilOpen.Text = "Open"
        Me.btnUtilOpen.Tooltip = "Open a list (or merge one into it when Merge is ticked)"
        '
        'chkUtilHeaderRow
        '
        Me.chkUtilHeaderRow.Checked = True
        Me.chkUtilHeaderRow.Name = "chkUtilHeaderRow"
        Me.chkUtilHeaderRow.Text = "Header Row"
        '
        'chkMerge
        '
        Me.chkMerge.Enabled = False
        Me.chkMerge.Name = "chkMerge"
        Me.chkMerge.Text = "Merge"
        '
        'txtUtilFileName
        '
        Me.txtUtilFileName.Name = "txtUtilFileName"
        '
        'txtUtilRecs
        '
        Me.txtUtilRecs.Name = "txtUtilRecs"
        '
        'btnSplitFile
        '
        Me.btnSplitFile.BeginGroup = True
        Me.btnSplitFile.Enabled = False
        Me.btnSplitFile.Name = "btnSplitFile"
        Me.btnSplitFile.Text = "Split"
        Me.btnSplitFile.Tooltip = "Split the list into files of N addresses"
        '
        'btnFilter
        '
        Me.btnFilter.Enabled = False
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Text = "Filter"
        Me.btnFilter.Tooltip = "Hide duplicate, blank and invalid addresses"
        '
        'btnUtilSave
        '
        Me.btnUtilSave.Enabled = False
        Me.btnUtilSave.Name = "btnUtilSave"
        Me.btnUtilSave.Text = "Save"
        '
        'btnPrint
        '
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Text = "Print"
        '
        'btnMerge
        '
        Me.btnMerge.Enabled = False
        Me.btnMerge.Name = "btnMerge"
        Me.btnMerge.Text = "Merge Lists"
        '
        'btnUtilClose
        '
        Me.btnUtilClose.BeginGroup = True
        Me.btnUtilClose.Enabled = False
        Me.btnUtilClose.Name = "btnUtilClose"
        Me.btnUtilClose.Text = "Close"
        '
        'tabUtils
        '
        Me.tabUtils.AttachedControl = Me.TabControlPanel1
        Me.tabUtils.Name = "tabUtils"
        Me.tabUtils.Text = "Utilities"
        '
        'tpLog
        '
        Me.tpLog.Controls.Add(Me.LogGrid)
        Me.tpLog.Controls.Add(Me.Bar5)
        Me.tpLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpLog.Location = New System.Drawing.Point(0, 26)
        Me.tpLog.Name = "tpLog"
        Me.tpLog.Size = New System.Drawing.Size(1000, 650)
        Me.tpLog.TabIndex = 6
        Me.tpLog.TabItem = Me.tabLog
        '
        'LogGrid
        '
        Me.LogGrid.AllowUserToAddRows = False
        Me.LogGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogGrid.Location = New System.Drawing.Point(0, 28)
        Me.LogGrid.Name = "LogGrid"
        Me.LogGrid.ReadOnly = True
        Me.LogGrid.Size = New System.Drawing.Size(1000, 622)
        Me.LogGrid.TabIndex = 1
        '
        'Bar5
        '
        Me.Bar5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar5.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnSaveLog, Me.btnErrorRows, Me.btnPrintLog, Me.LabelItem2, Me.btnClearLog})
        Me.Bar5.Location = New System.Drawing.Point(0, 0)
        Me.Bar5.Name = "Bar5"
        Me.Bar5.Size = New System.Drawing.Size(1000, 28)
        Me.Bar5.Stretch = True
        Me.Bar5.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.Bar5.TabIndex = 0
        Me.Bar5.TabStop = False
        Me.Bar5.Text = "Bar5"
        '
        'btnSaveLog
        '
        Me.btnSaveLog.Name = "btnSaveLog"
        Me.btnSaveLog.Text = "Save Log"
        Me.btnSaveLog.Tooltip = "Save the log as a tab-delimited file"
        '
        'btnErrorRows
        '
        Me.btnErrorRows.Enabled = False
        Me.btnErrorRows.Name = "btnErrorRows"
        Me.btnErrorRows.Text = "Save Error Rows"
        Me.btnErrorRows.Tooltip = "Save only the rows that failed"
        '
        'btnPrintLog
        '
        Me.btnPrintLog.Name = "btnPrintLog"
        Me.btnPrintLog.Text = "Print"
        '
        'LabelItem2
        '
        Me.LabelItem2.Name = "LabelItem2"
        Me.LabelItem2.Stretch = True
        '
        'btnClearLog
        '
        Me.btnClearLog.Name = "btnClearLog"
        Me.btnClearLog.Text = "Clear Log"
        '
        'tabLog
        '
        Me.tabLog.AttachedControl = Me.tpLog
        Me.tabLog.Name = "tabLog"
        Me.tabLog.Text = "Log"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.HistoryGrid)
        Me.TabControlPanel2.Controls.Add(Me.Bar7)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Size = New System.Drawing.Size(1000, 650)
        Me.TabControlPanel2.TabIndex = 7
        Me.TabControlPanel2.TabItem = Me.tabHistory
        '
        'HistoryGrid
        '
        Me.HistoryGrid.AllowUserToAddRows = False
        Me.HistoryGrid.AllowUserToDeleteRows = False
        Me.HistoryGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistoryGrid.Location = New System.Drawing.Point(0, 28)
        Me.HistoryGrid.Name = "HistoryGrid"
        Me.HistoryGrid.ReadOnly = True
        Me.HistoryGrid.Size = New System.Drawing.Size(1000, 622)
        Me.HistoryGrid.TabIndex = 1
        '
        'Bar7
        '
        Me.Bar7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar7.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem2, Me.ButtonItem1, Me.LabelItem3, Me.btnClearHistory})
        Me.Bar7.Location = New System.Drawing.Point(0, 0)
        Me.Bar7.Name = "Bar7"
        Me.Bar7.Size = New System.Drawing.Size(1000, 28)
        Me.Bar7.Stretch = True
        Me.Bar7.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.Bar7.TabIndex = 0
        Me.Bar7.TabStop = False
        Me.Bar7.Text = "Bar7"
        '
        'ButtonItem2
        '
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.Text = "Save"
        Me.ButtonItem2.Tooltip = "Save the history to a text file"
        '
        'ButtonItem1
        '
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.Text = "Print"
        '
        'LabelItem3
        '
        Me.LabelItem3.Name = "LabelItem3"
        Me.LabelItem3.Stretch = True
        '
        'btnClearHistory
        '
        Me.btnClearHistory.Name = "btnClearHistory"
        Me.btnClearHistory.Text = "Clear History"
        '
        'tabHistory
        '
        Me.tabHistory.AttachedControl = Me.TabControlPanel2
        Me.tabHistory.Name = "tabHistory"
        Me.tabHistory.Text = "History"
        '
        'TabControlPanel6
        '
        Me.TabControlPanel6.Controls.Add(Me.PanelHelp)
        Me.TabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel6.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel6.Name = "TabControlPanel6"
        Me.TabControlPanel6.Size = New System.Drawing.Size(1000, 650)
        Me.TabControlPanel6.TabIndex = 8
        Me.TabControlPanel6.TabItem = Me.tabHelp
        '
        'PanelHelp
        '
        Me.PanelHelp.Controls.Add(Me.PictureBox1)
        Me.PanelHelp.Controls.Add(Me.ReflectionLabel1)
        Me.PanelHelp.Controls.Add(Me.LabelX5)
        Me.PanelHelp.Controls.Add(Me.lblBuild)
        Me.PanelHelp.Controls.Add(Me.Label1)
        Me.PanelHelp.Controls.Add(Me.ButtonX1)
        Me.PanelHelp.Location = New System.Drawing.Point(240, 150)
        Me.PanelHelp.Name = "PanelHelp"
        Me.PanelHelp.Size = New System.Drawing.Size(520, 300)
        Me.PanelHelp.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.ezMailer.My.Resources.Resources.ezMailer
        Me.PictureBox1.Location = New System.Drawing.Point(20, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 128)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'ReflectionLabel1
        '
        Me.ReflectionLabel1.Location = New System.Drawing.Point(170, 20)
        Me.ReflectionLabel1.Name = "ReflectionLabel1"
        Me.ReflectionLabel1.Size = New System.Drawing.Size(330, 60)
        Me.ReflectionLabel1.TabIndex = 1
        Me.ReflectionLabel1.Text = "<b><font size=""+6""><i>ez</i><font color=""#B02B2C"">Mailer</font></font></b>"
        '
        'LabelX5
        '
        Me.LabelX5.Location = New System.Drawing.Point(170, 85)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(330, 60)
        Me.LabelX5.TabIndex = 2
        Me.LabelX5.Text = "Merges an address list into an HTML or text message and sends it through your SMTP server."
        Me.LabelX5.WordWrap = True
        '
        'lblBuild
        '
        Me.lblBuild.Location = New System.Drawing.Point(170, 150)
        Me.lblBuild.Name = "lblBuild"
        Me.lblBuild.Size = New System.Drawing.Size(330, 22)
        Me.lblBuild.TabIndex = 3
        Me.lblBuild.Text = "Build#"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 190)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(480, 40)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "DraviVel ezMailer Version 2.10"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonX1
        '
        Me.ButtonX1.Location = New System.Drawing.Point(210, 245)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(100, 30)
        Me.ButtonX1.TabIndex = 5
        Me.ButtonX1.Text = "Help"
        '
        'tabHelp
        '
        Me.tabHelp.AttachedControl = Me.TabControlPanel6
        Me.tabHelp.Name = "tabHelp"
        Me.tabHelp.Text = "Help"
        '
        'SB
        '
        Me.SB.Controls.Add(Me.PictureBox2)
        Me.SB.Controls.Add(Me.lblTrial)
        Me.SB.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SB.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ControlContainerItem2, Me.lblMessage, Me.ControlContainerItem1, Me.btnTheme})
        Me.SB.Location = New System.Drawing.Point(0, 676)
        Me.SB.Name = "SB"
        Me.SB.Size = New System.Drawing.Size(1000, 24)
        Me.SB.TabIndex = 1
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.ezMailer.My.Resources.Resources.email
        Me.PictureBox2.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'ControlContainerItem2
        '
        Me.ControlContainerItem2.Control = Me.PictureBox2
        Me.ControlContainerItem2.Name = "ControlContainerItem2"
        '
        'lblMessage
        '
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Stretch = True
        '
        'lblTrial
        '
        Me.lblTrial.Location = New System.Drawing.Point(800, 1)
        Me.lblTrial.Name = "lblTrial"
        Me.lblTrial.Size = New System.Drawing.Size(110, 22)
        Me.lblTrial.TabIndex = 1
        Me.lblTrial.Text = "<b><i>Trial</i><font color=""#B02B2C""> Edition</font></b>"
        '
        'ControlContainerItem1
        '
        Me.ControlContainerItem1.Control = Me.lblTrial
        Me.ControlContainerItem1.Name = "ControlContainerItem1"
        '
        'btnTheme
        '
        Me.btnTheme.Name = "btnTheme"
        Me.btnTheme.Text = "Theme"
        Me.btnTheme.Tooltip = "Change the colour theme"
        '
        'cmColumns
        '
        Me.cmColumns.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SortA, Me.SortD, Me.ToolStripSeparator1, Me.btnDeleteRow, Me.ToolStripSeparator3, Me.btnFirstRow, Me.btnLastRow})
        Me.cmColumns.Name = "cmColumns"
        Me.cmColumns.Size = New System.Drawing.Size(185, 126)
        '
        'SortA
        '
        Me.SortA.Name = "SortA"
        Me.SortA.Size = New System.Drawing.Size(184, 22)
        Me.SortA.Text = "Sort Ascending"
        '
        'SortD
        '
        Me.SortD.Name = "SortD"
        Me.SortD.Size = New System.Drawing.Size(184, 22)
        Me.SortD.Text = "Sort Descending"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(181, 6)
        '
        'btnDeleteRow
        '
        Me.btnDeleteRow.Name = "btnDeleteRow"
        Me.btnDeleteRow.Size = New System.Drawing.Size(184, 22)
        Me.btnDeleteRow.Text = "Delete Selected Row"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(181, 6)
        '
        'btnFirstRow
        '
        Me.btnFirstRow.Name = "btnFirstRow"
        Me.btnFirstRow.Size = New System.Drawing.Size(184, 22)
        Me.btnFirstRow.Text = "First Row"
        '
        'btnLastRow
        '
        Me.btnLastRow.Name = "btnLastRow"
        Me.btnLastRow.Size = New System.Drawing.Size(184, 22)
        Me.btnLastRow.Text = "Last Row"
        '
        'cmUtils
        '
        Me.cmUtils.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripSeparator2, Me.btnFind, Me.ToolStripSeparator4, Me.ToolStripMenuItem3, Me.ToolStripSeparator5, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripSeparator6, Me.ToolStripMenuItem6, Me.ToolStripSeparator7, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8})
        Me.cmUtils.Name = "cmUtils"
        Me.cmUtils.Size = New System.Drawing.Size(195, 248)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem1.Text = "Proper Capitalization"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem2.Text = "Edit Column Header"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(191, 6)
        '
        'btnFind
        '
        Me.btnFind.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtFind})
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(194, 22)
        Me.btnFind.Text = "Find"
        '
        'txtFind
        '
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(150, 23)
        Me.txtFind.ToolTipText = "Type the value and press Enter"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(191, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem3.Text = "Delete Column"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(191, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem4.Text = "Sort Ascending"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem5.Text = "Sort Descending"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(191, 6)
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem6.Text = "Delete Selected Row"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(191, 6)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem7.Text = "First Row"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem8.Text = "Last Row"
        '
        'cmMerge
        '
        Me.cmMerge.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem9, Me.ToolStripMenuItem10})
        Me.cmMerge.Name = "cmMerge"
        Me.cmMerge.Size = New System.Drawing.Size(155, 48)
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuItem9.Text = "Delete Column"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuItem10.Text = "Merge Lists"
        '
        'NotifyIcon
        '
        Me.NotifyIcon.Icon = Global.ezMailer.My.Resources.Resources.E_mail
        Me.NotifyIcon.Text = "ezMailer"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.SB)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = Global.ezMailer.My.Resources.Resources.E_mail
        Me.MinimumSize = New System.Drawing.Size(900, 600)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ezMailer"
        Me.TitleText = "<b><font size=""+6""><i>ez</i><font color=""#B02B2C"">Mailer</font></font></b>"
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MergeGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UtilDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistoryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.tpAddresses.ResumeLayout(False)
        Me.tpMessage.ResumeLayout(False)
        Me.tpMessage.PerformLayout()
        Me.PanelEx3.ResumeLayout(False)
        Me.tpSettings.ResumeLayout(False)
        Me.PanelSettings.ResumeLayout(False)
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel5.ResumeLayout(False)
        Me.GroupPanel7.ResumeLayout(False)
        Me.GroupPanel9.ResumeLayout(False)
        Me.tpSend.ResumeLayout(False)
        Me.PanelSend.ResumeLayout(False)
        Me.GroupPanel6.ResumeLayout(False)
        Me.GroupPanel4.ResumeLayout(False)
        Me.GroupPanel8.ResumeLayout(False)
        Me.Panel.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelWaiting.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        Me.PanelMerge.ResumeLayout(False)
        Me.tpLog.ResumeLayout(False)
        Me.TabControlPanel2.ResumeLayout(False)
        Me.TabControlPanel6.ResumeLayout(False)
        Me.PanelHelp.ResumeLayout(False)
        Me.cmColumns.ResumeLayout(False)
        Me.cmUtils.ResumeLayout(False)
        Me.cmUtils.PerformLayout()
        Me.cmMerge.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tpSend As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents tabSend As DevComponents.DotNetBar.TabItem
    Friend WithEvents tpSettings As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents GroupPanel5 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents txtImageURL As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents radPassword As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents radNone As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtUsername As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtPassword As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents txtName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtFrom As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents txtSMTP As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtPort As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkSSL As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents tabSettings As DevComponents.DotNetBar.TabItem
    Friend WithEvents tpMessage As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents RTB As WebBrowser
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtSubject As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents tabMessage As DevComponents.DotNetBar.TabItem
    Friend WithEvents tpAddresses As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents DataGrid As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents tabAddresses As DevComponents.DotNetBar.TabItem
    Friend WithEvents tpLog As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tabLog As DevComponents.DotNetBar.TabItem
    Friend WithEvents BalloonTip1 As DevComponents.DotNetBar.BalloonTip
    Friend WithEvents lblFileName As DevComponents.DotNetBar.LabelX
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents cmdOpen As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmdNew As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmdEdit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmdPreview As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents radHTML As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents radText As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents cboAttachments As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents cmdAddAttachment As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmdDeleteAttachment As DevComponents.DotNetBar.ButtonItem

    Private WithEvents progressSteps2 As DevComponents.DotNetBar.ProgressSteps
    Private WithEvents chkAddresses As DevComponents.DotNetBar.StepItem
    Private WithEvents chkMessage As DevComponents.DotNetBar.StepItem
    Private WithEvents chkSettings As DevComponents.DotNetBar.StepItem
    Friend WithEvents GroupPanel6 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents SB As DevComponents.DotNetBar.Metro.MetroStatusBar
    Friend WithEvents TabControlPanel6 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ReflectionLabel1 As DevComponents.DotNetBar.Controls.ReflectionLabel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents tabHelp As DevComponents.DotNetBar.TabItem
    Friend WithEvents PanelHelp As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtHTMLURL As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents GroupPanel7 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents cboWait As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem7 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cboBatch As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem64 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ReflectionImage2 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtMessage As TextBox
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents StyleManager1 As DevComponents.DotNetBar.StyleManager
    Friend WithEvents NotifyIcon As NotifyIcon
    Friend WithEvents Bar2 As DevComponents.DotNetBar.Bar
    Friend WithEvents btnOpenAddFile As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnColumns As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAddOk As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtAddressFile As DevComponents.DotNetBar.TextBoxItem
End Class
