<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CycleSettingsForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CycleSettingsForm))
        Me.appNotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.appContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.changeNowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.showSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.quitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.pictureFolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.subfoldersCheckbox = New System.Windows.Forms.CheckBox
        Me.picturesPathBrowseButton = New System.Windows.Forms.Button
        Me.picturesPathTextBox = New System.Windows.Forms.TextBox
        Me.about = New System.Windows.Forms.GroupBox
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.status = New System.Windows.Forms.ToolStripStatusLabel
        Me.sbar = New System.Windows.Forms.ToolStripProgressBar
        Me.status2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.webnews = New System.Windows.Forms.WebBrowser
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Button2 = New System.Windows.Forms.Button
        Me.bbtwall = New System.Windows.Forms.Button
        Me.pbox3 = New System.Windows.Forms.PictureBox
        Me.pbox2 = New System.Windows.Forms.PictureBox
        Me.pbox1 = New System.Windows.Forms.PictureBox
        Me.listb = New System.Windows.Forms.ListBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.webhelp = New System.Windows.Forms.WebBrowser
        Me.DirectoryEntry1 = New System.DirectoryServices.DirectoryEntry
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.cycleButton = New System.Windows.Forms.Button
        Me.smallestImagesComboBox = New System.Windows.Forms.ComboBox
        Me.smallestImagesSize = New System.Windows.Forms.TextBox
        Me.label3 = New System.Windows.Forms.Label
        Me.smallImagesComboBox = New System.Windows.Forms.ComboBox
        Me.label2 = New System.Windows.Forms.Label
        Me.largerImagesComboBox = New System.Windows.Forms.ComboBox
        Me.label1 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.cmdup = New System.Windows.Forms.Button
        Me.chkdown = New System.Windows.Forms.CheckBox
        Me.chkauto = New System.Windows.Forms.CheckBox
        Me.tpcyc = New System.Windows.Forms.ComboBox
        Me.numcyc = New System.Windows.Forms.NumericUpDown
        Me.autostartCheckbox = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.tmr = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.txt1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.txt2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.web = New System.Windows.Forms.WebBrowser
        Me.tmrup = New System.Windows.Forms.Timer(Me.components)
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.appContextMenuStrip.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        Me.about.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.pbox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.numcyc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'appNotifyIcon
        '
        Me.appNotifyIcon.ContextMenuStrip = Me.appContextMenuStrip
        Me.appNotifyIcon.Icon = My.Resources.Resources.Cycle
        Me.appNotifyIcon.Text = "ElnoTix.com - Auto Wallpapers"
        Me.appNotifyIcon.Visible = True
        '
        'appContextMenuStrip
        '
        Me.appContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.changeNowToolStripMenuItem, Me.showSettingsToolStripMenuItem, Me.toolStripSeparator1, Me.quitToolStripMenuItem})
        Me.appContextMenuStrip.Name = "appContextMenuStrip"
        Me.appContextMenuStrip.Size = New System.Drawing.Size(195, 76)
        '
        'changeNowToolStripMenuItem
        '
        Me.changeNowToolStripMenuItem.Name = "changeNowToolStripMenuItem"
        Me.changeNowToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.changeNowToolStripMenuItem.Text = "Change Background Now"
        '
        'showSettingsToolStripMenuItem
        '
        Me.showSettingsToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.showSettingsToolStripMenuItem.Name = "showSettingsToolStripMenuItem"
        Me.showSettingsToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.showSettingsToolStripMenuItem.Text = "Show Settings"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(191, 6)
        '
        'quitToolStripMenuItem
        '
        Me.quitToolStripMenuItem.Name = "quitToolStripMenuItem"
        Me.quitToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.quitToolStripMenuItem.Text = "Quit"
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.subfoldersCheckbox)
        Me.groupBox1.Controls.Add(Me.picturesPathBrowseButton)
        Me.groupBox1.Controls.Add(Me.picturesPathTextBox)
        Me.groupBox1.Location = New System.Drawing.Point(12, 11)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(230, 74)
        Me.groupBox1.TabIndex = 4
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Pictures Folder"
        '
        'subfoldersCheckbox
        '
        Me.subfoldersCheckbox.AutoSize = True
        Me.subfoldersCheckbox.Checked = My.MySettings.Default.SubFolders
        Me.subfoldersCheckbox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.subfoldersCheckbox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "SubFolders", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.subfoldersCheckbox.Location = New System.Drawing.Point(7, 51)
        Me.subfoldersCheckbox.Name = "subfoldersCheckbox"
        Me.subfoldersCheckbox.Size = New System.Drawing.Size(114, 17)
        Me.subfoldersCheckbox.TabIndex = 2
        Me.subfoldersCheckbox.Text = "Look in Sub&folders"
        Me.subfoldersCheckbox.UseVisualStyleBackColor = True
        '
        'picturesPathBrowseButton
        '
        Me.picturesPathBrowseButton.Location = New System.Drawing.Point(188, 18)
        Me.picturesPathBrowseButton.Name = "picturesPathBrowseButton"
        Me.picturesPathBrowseButton.Size = New System.Drawing.Size(32, 23)
        Me.picturesPathBrowseButton.TabIndex = 1
        Me.picturesPathBrowseButton.Text = "&..."
        Me.picturesPathBrowseButton.UseVisualStyleBackColor = True
        '
        'picturesPathTextBox
        '
        Me.picturesPathTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "PicturesFolder", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.picturesPathTextBox.Location = New System.Drawing.Point(7, 20)
        Me.picturesPathTextBox.Name = "picturesPathTextBox"
        Me.picturesPathTextBox.Size = New System.Drawing.Size(170, 20)
        Me.picturesPathTextBox.TabIndex = 0
        Me.picturesPathTextBox.Text = My.MySettings.Default.PicturesFolder
        '
        'about
        '
        Me.about.Controls.Add(Me.LinkLabel5)
        Me.about.Controls.Add(Me.LinkLabel4)
        Me.about.Controls.Add(Me.LinkLabel3)
        Me.about.Controls.Add(Me.LinkLabel2)
        Me.about.Controls.Add(Me.LinkLabel1)
        Me.about.Location = New System.Drawing.Point(16, 323)
        Me.about.Name = "about"
        Me.about.Size = New System.Drawing.Size(226, 130)
        Me.about.TabIndex = 15
        Me.about.TabStop = False
        Me.about.Text = "About Us"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(109, 63)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(100, 13)
        Me.LinkLabel3.TabIndex = 2
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Yahoo !M: support_desk"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(14, 44)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(195, 13)
        Me.LinkLabel2.TabIndex = 1
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "E-Mail: elnotix@mail-host.example"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(43, 25)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(165, 13)
        Me.LinkLabel1.TabIndex = 0
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Website www.ElnoTix.example"
        '
        'status
        '
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(141, 17)
        Me.status.Text = "Website: ElnoTix.example"
        Me.status.Visible = False
        '
        'sbar
        '
        Me.sbar.Name = "sbar"
        Me.sbar.Size = New System.Drawing.Size(100, 16)
        '
        'status2
        '
        Me.status2.Margin = New System.Windows.Forms.Padding(5)
        Me.status2.Name = "status2"
        Me.status2.Size = New System.Drawing.Size(500, 17)
        Me.status2.Visible = False
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(0, 17)
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(248, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(401, 445)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.webnews)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(393, 419)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Lastest Wallpapers"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'webnews
        '
        Me.webnews.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webnews.Location = New System.Drawing.Point(3, 3)
        Me.webnews.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webnews.Name = "webnews"
        Me.webnews.Size = New System.Drawing.Size(387, 413)
        Me.webnews.TabIndex = 0
        Me.webnews.Url = New System.Uri("http://elnotix.example/app/images.php?tp=frame&limit=8&order=1", System.UriKind.Absolute)
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.bbtwall)
        Me.TabPage2.Controls.Add(Me.pbox3)
        Me.TabPage2.Controls.Add(Me.pbox2)
        Me.TabPage2.Controls.Add(Me.pbox1)
        Me.TabPage2.Controls.Add(Me.listb)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(393, 419)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "On Folder"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 350)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(171, 23)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Refesh"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'bbtwall
        '
        Me.bbtwall.Location = New System.Drawing.Point(11, 378)
        Me.bbtwall.Name = "bbtwall"
        Me.bbtwall.Size = New System.Drawing.Size(173, 29)
        Me.bbtwall.TabIndex = 4
        Me.bbtwall.Text = "Set Wallpapers"
        Me.bbtwall.UseVisualStyleBackColor = True
        '
        'pbox3
        '
        Me.pbox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbox3.Location = New System.Drawing.Point(190, 290)
        Me.pbox3.Name = "pbox3"
        Me.pbox3.Size = New System.Drawing.Size(152, 118)
        Me.pbox3.TabIndex = 3
        Me.pbox3.TabStop = False
        '
        'pbox2
        '
        Me.pbox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbox2.Location = New System.Drawing.Point(190, 154)
        Me.pbox2.Name = "pbox2"
        Me.pbox2.Size = New System.Drawing.Size(152, 130)
        Me.pbox2.TabIndex = 2
        Me.pbox2.TabStop = False
        '
        'pbox1
        '
        Me.pbox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbox1.Location = New System.Drawing.Point(190, 18)
        Me.pbox1.Name = "pbox1"
        Me.pbox1.Size = New System.Drawing.Size(152, 130)
        Me.pbox1.TabIndex = 1
        Me.pbox1.TabStop = False
        '
        'listb
        '
        Me.listb.FormattingEnabled = True
        Me.listb.Location = New System.Drawing.Point(11, 14)
        Me.listb.Name = "listb"
        Me.listb.Size = New System.Drawing.Size(173, 329)
        Me.listb.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.webhelp)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(393, 419)
        Me.TabPage5.TabIndex = 3
        Me.TabPage5.Text = "Help & F.A.Q"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'webhelp
        '
        Me.webhelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webhelp.Location = New System.Drawing.Point(3, 3)
        Me.webhelp.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webhelp.Name = "webhelp"
        Me.webhelp.Size = New System.Drawing.Size(387, 413)
        Me.webhelp.TabIndex = 0
        Me.webhelp.Url = New System.Uri("", System.UriKind.Relative)
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Location = New System.Drawing.Point(9, 94)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(233, 224)
        Me.TabControl2.TabIndex = 18
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.cycleButton)
        Me.TabPage3.Controls.Add(Me.smallestImagesComboBox)
        Me.TabPage3.Controls.Add(Me.smallestImagesSize)
        Me.TabPage3.Controls.Add(Me.label3)
        Me.TabPage3.Controls.Add(Me.smallImagesComboBox)
        Me.TabPage3.Controls.Add(Me.label2)
        Me.TabPage3.Controls.Add(Me.largerImagesComboBox)
        Me.TabPage3.Controls.Add(Me.label1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(225, 198)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Behavior"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'cycleButton
        '
        Me.cycleButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cycleButton.Location = New System.Drawing.Point(22, 164)
        Me.cycleButton.Name = "cycleButton"
        Me.cycleButton.Size = New System.Drawing.Size(174, 23)
        Me.cycleButton.TabIndex = 17
        Me.cycleButton.Text = "Set &Background"
        Me.cycleButton.UseVisualStyleBackColor = True
        '
        'smallestImagesComboBox
        '
        Me.smallestImagesComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "SmallestImageBehavior", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.smallestImagesComboBox.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.smallestImagesComboBox.FormattingEnabled = True
        Me.smallestImagesComboBox.Location = New System.Drawing.Point(22, 125)
        Me.smallestImagesComboBox.Name = "smallestImagesComboBox"
        Me.smallestImagesComboBox.Size = New System.Drawing.Size(121, 21)
        Me.smallestImagesComboBox.TabIndex = 14
        Me.smallestImagesComboBox.Text = My.MySettings.Default.SmallestImageBehavior
        '
        'smallestImagesSize
        '
        Me.smallestImagesSize.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "SmallestImageSize", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.smallestImagesSize.Location = New System.Drawing.Point(103, 99)
        Me.smallestImagesSize.Name = "smallestImagesSize"
        Me.smallestImagesSize.Size = New System.Drawing.Size(40, 20)
        Me.smallestImagesSize.TabIndex = 13
        Me.smallestImagesSize.Text = My.MySettings.Default.SmallestImageSize
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(6, 99)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(85, 13)
        Me.label3.TabIndex = 12
        Me.label3.Text = "For images <= &to"
        '
        'smallImagesComboBox
        '
        Me.smallImagesComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "SmallImageBehavior", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.smallImagesComboBox.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.smallImagesComboBox.FormattingEnabled = True
        Me.smallImagesComboBox.Location = New System.Drawing.Point(22, 74)
        Me.smallImagesComboBox.Name = "smallImagesComboBox"
        Me.smallImagesComboBox.Size = New System.Drawing.Size(121, 21)
        Me.smallImagesComboBox.TabIndex = 11
        Me.smallImagesComboBox.Text = My.MySettings.Default.SmallImageBehavior
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(6, 58)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(152, 13)
        Me.label2.TabIndex = 10
        Me.label2.Text = "For images &smaller than screen"
        '
        'largerImagesComboBox
        '
        Me.largerImagesComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "LargestImageBehavior", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.largerImagesComboBox.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.largerImagesComboBox.FormattingEnabled = True
        Me.largerImagesComboBox.Location = New System.Drawing.Point(22, 29)
        Me.largerImagesComboBox.Name = "largerImagesComboBox"
        Me.largerImagesComboBox.Size = New System.Drawing.Size(121, 21)
        Me.largerImagesComboBox.TabIndex = 9
        Me.largerImagesComboBox.Text = My.MySettings.Default.LargestImageBehavior
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(6, 12)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(146, 13)
        Me.label1.TabIndex = 8
        Me.label1.Text = "For images &larger than screen"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.cmdup)
        Me.TabPage4.Controls.Add(Me.chkdown)
        Me.TabPage4.Controls.Add(Me.chkauto)
        Me.TabPage4.Controls.Add(Me.tpcyc)
        Me.TabPage4.Controls.Add(Me.numcyc)
        Me.TabPage4.Controls.Add(Me.autostartCheckbox)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(225, 198)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Timer"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'cmdup
        '
        Me.cmdup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdup.Location = New System.Drawing.Point(17, 158)
        Me.cmdup.Name = "cmdup"
        Me.cmdup.Size = New System.Drawing.Size(194, 23)
        Me.cmdup.TabIndex = 23
        Me.cmdup.Text = "Update Lastest Wallpapers"
        Me.cmdup.UseVisualStyleBackColor = True
        '
        'chkdown
        '
        Me.chkdown.AutoSize = True
        Me.chkdown.Checked = My.MySettings.Default.chkdown
        Me.chkdown.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "chkdown", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkdown.Location = New System.Drawing.Point(19, 125)
        Me.chkdown.Name = "chkdown"
        Me.chkdown.Size = New System.Drawing.Size(142, 17)
        Me.chkdown.TabIndex = 22
        Me.chkdown.Text = "Auto Update Wallpapers"
        Me.chkdown.UseVisualStyleBackColor = True
        '
        'chkauto
        '
        Me.chkauto.AutoSize = True
        Me.chkauto.Checked = My.MySettings.Default.autotime
        Me.chkauto.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "autotime", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkauto.Location = New System.Drawing.Point(17, 39)
        Me.chkauto.Name = "chkauto"
        Me.chkauto.Size = New System.Drawing.Size(143, 17)
        Me.chkauto.TabIndex = 21
        Me.chkauto.Text = "Auto change Wallpapers"
        Me.chkauto.UseVisualStyleBackColor = True
        '
        'tpcyc
        '
        Me.tpcyc.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "cytp", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tpcyc.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.tpcyc.FormattingEnabled = True
        Me.tpcyc.Items.AddRange(New Object() {"Minutes", "Hours"})
        Me.tpcyc.Location = New System.Drawing.Point(17, 89)
        Me.tpcyc.Name = "tpcyc"
        Me.tpcyc.Size = New System.Drawing.Size(121, 21)
        Me.tpcyc.TabIndex = 18
        Me.tpcyc.Text = My.MySettings.Default.cytp
        '
        'numcyc
        '
        Me.numcyc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.numcyc.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "ccnum", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.numcyc.Location = New System.Drawing.Point(17, 63)
        Me.numcyc.Name = "numcyc"
        Me.numcyc.Size = New System.Drawing.Size(121, 20)
        Me.numcyc.TabIndex = 20
        Me.numcyc.Value = My.MySettings.Default.ccnum
        '
        'autostartCheckbox
        '
        Me.autostartCheckbox.AutoSize = True
        Me.autostartCheckbox.Checked = My.MySettings.Default.AutoStart
        Me.autostartCheckbox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.autostartCheckbox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AutoStart", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.autostartCheckbox.Location = New System.Drawing.Point(18, 15)
        Me.autostartCheckbox.Name = "autostartCheckbox"
        Me.autostartCheckbox.Size = New System.Drawing.Size(137, 17)
        Me.autostartCheckbox.TabIndex = 17
        Me.autostartCheckbox.Text = "Autostart with Windows"
        Me.autostartCheckbox.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.AutoEllipsis = True
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(582, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 23)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "&Close (X)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'tmr
        '
        Me.tmr.Enabled = True
        Me.tmr.Interval = 60000
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txt1, Me.txt2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 591)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(661, 22)
        Me.StatusStrip1.TabIndex = 20
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'txt1
        '
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(169, 17)
        Me.txt1.Text = "Website: www.ElnoTix.example"
        '
        'txt2
        '
        Me.txt2.Name = "txt2"
        Me.txt2.Size = New System.Drawing.Size(0, 17)
        '
        'web
        '
        Me.web.Location = New System.Drawing.Point(18, 463)
        Me.web.MinimumSize = New System.Drawing.Size(20, 20)
        Me.web.Name = "web"
        Me.web.Size = New System.Drawing.Size(627, 117)
        Me.web.TabIndex = 21
        Me.web.Url = New System.Uri("http://elnotix.example/app/ads.php", System.UriKind.Absolute)
        '
        'tmrup
        '
        Me.tmrup.Enabled = True
        Me.tmrup.Interval = 3600000
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(24, 82)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(185, 13)
        Me.LinkLabel4.TabIndex = 3
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Software Links :: Free Software Games"
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Location = New System.Drawing.Point(45, 103)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(164, 13)
        Me.LinkLabel5.TabIndex = 4
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Movie Links :: Free Lastest Movies"
        '
        'CycleSettingsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(661, 613)
        Me.ControlBox = False
        Me.Controls.Add(Me.web)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.about)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.Name = "CycleSettingsForm"
        Me.Text = "Auto Change Wallpapers - Setting"
        Me.appContextMenuStrip.ResumeLayout(False)
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        Me.about.ResumeLayout(False)
        Me.about.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.pbox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.numcyc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents subfoldersCheckbox As System.Windows.Forms.CheckBox

    Private WithEvents appNotifyIcon As System.Windows.Forms.NotifyIcon
    Private WithEvents appContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Private WithEvents changeNowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents showSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents quitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents picturesPathTextBox As System.Windows.Forms.TextBox
    Private WithEvents pictureFolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents picturesPathBrowseButton As System.Windows.Forms.Button
    Friend WithEvents about As System.Windows.Forms.GroupBox
    Friend WithEvents status As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DirectoryEntry1 As System.DirectoryServices.DirectoryEntry
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents listb As System.Windows.Forms.ListBox
    Friend WithEvents pbox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pbox3 As System.Windows.Forms.PictureBox
    Friend WithEvents pbox2 As System.Windows.Forms.PictureBox
    Friend WithEvents bbtwall As System.Windows.Forms.Button
    Friend WithEvents sbar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents status2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Private WithEvents cycleButton As System.Windows.Forms.Button
    Private WithEvents smallestImagesComboBox As System.Windows.Forms.ComboBox
    Private WithEvents smallestImagesSize As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents smallImagesComboBox As System.Windows.Forms.ComboBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents largerImagesComboBox As System.Windows.Forms.ComboBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents tpcyc As System.Windows.Forms.ComboBox
    Private WithEvents autostartCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents numcyc As System.Windows.Forms.NumericUpDown
    Private WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tmr As System.Windows.Forms.Timer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents txt1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txt2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents web As System.Windows.Forms.WebBrowser
    Friend WithEvents chkauto As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents webnews As System.Windows.Forms.WebBrowser
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents webhelp As System.Windows.Forms.WebBrowser
    Friend WithEvents chkdown As System.Windows.Forms.CheckBox
    Friend WithEvents tmrup As System.Windows.Forms.Timer
    Friend WithEvents cmdup As System.Windows.Forms.Button
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel

End Class
