Partial Class newMainFrm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(newMainFrm))
        Me.sp_main = New System.Windows.Forms.SplitContainer
        Me.cmdStop = New System.Windows.Forms.Button
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.nudTimeDiff = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ud_album = New System.Windows.Forms.NumericUpDown
        Me.ud_title = New System.Windows.Forms.NumericUpDown
        Me.ud_artist = New System.Windows.Forms.NumericUpDown
        Me.ud_filename = New System.Windows.Forms.NumericUpDown
        Me.chkTimeDiff = New System.Windows.Forms.CheckBox
        Me.chkFilename = New System.Windows.Forms.CheckBox
        Me.chkAlbumTitle = New System.Windows.Forms.CheckBox
        Me.chkTitle = New System.Windows.Forms.CheckBox
        Me.chkArtist = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkRecSearch = New System.Windows.Forms.CheckBox
        Me.RemoveFolder = New System.Windows.Forms.LinkLabel
        Me.AddFolder = New System.Windows.Forms.LinkLabel
        Me.lstFolders = New System.Windows.Forms.ListBox
        Me.sp_second = New System.Windows.Forms.SplitContainer
        Me.dgvResult = New System.Windows.Forms.DataGridView
        Me.Sel = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.FileName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Extension = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FileSize = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LastModified = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Similarity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Group = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Artist = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Album = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Title = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Genre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Length = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BitRate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FullPath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.File_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FL = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label7 = New System.Windows.Forms.Label
        Me.c_menu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.c_quick = New System.Windows.Forms.ToolStripMenuItem
        Me.c_none = New System.Windows.Forms.ToolStripMenuItem
        Me.c_invertmark = New System.Windows.Forms.ToolStripMenuItem
        Me.c_markallduplicates = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator
        Me.c_markselected = New System.Windows.Forms.ToolStripMenuItem
        Me.c_unmarkselected = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator
        Me.c_copy = New System.Windows.Forms.ToolStripMenuItem
        Me.c_move = New System.Windows.Forms.ToolStripMenuItem
        Me.c_delete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator
        Me.c_removefromthelist = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator
        Me.c_openfile = New System.Windows.Forms.ToolStripMenuItem
        Me.c_opencontaining = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.t_scan = New System.Windows.Forms.ToolStripButton
        Me.t_cancel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.t_mark = New System.Windows.Forms.ToolStripDropDownButton
        Me.t_marknone = New System.Windows.Forms.ToolStripMenuItem
        Me.t_marksmart = New System.Windows.Forms.ToolStripSeparator
        Me.t_invertmark = New System.Windows.Forms.ToolStripMenuItem
        Me.t_markallduplicates = New System.Windows.Forms.ToolStripMenuItem
        Me.Spliter = New System.Windows.Forms.ToolStripSeparator
        Me.t_markselected = New System.Windows.Forms.ToolStripMenuItem
        Me.t_unmarkselected = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripSeparator
        Me.t_copy = New System.Windows.Forms.ToolStripButton
        Me.t_move = New System.Windows.Forms.ToolStripButton
        Me.t_delete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.t_preview = New System.Windows.Forms.ToolStripButton
        Me.t_export = New System.Windows.Forms.ToolStripButton
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.m_file = New System.Windows.Forms.ToolStripMenuItem
        Me.m_scan = New System.Windows.Forms.ToolStripMenuItem
        Me.m_cancel = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
        Me.m_export = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.m_exit = New System.Windows.Forms.ToolStripMenuItem
        Me.m_action = New System.Windows.Forms.ToolStripMenuItem
        Me.m_quick = New System.Windows.Forms.ToolStripMenuItem
        Me.m_none = New System.Windows.Forms.ToolStripMenuItem
        Me.m_invertmark = New System.Windows.Forms.ToolStripMenuItem
        Me.m_markall = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator
        Me.m_markselected = New System.Windows.Forms.ToolStripMenuItem
        Me.m_unmarkselected = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.m_copy = New System.Windows.Forms.ToolStripMenuItem
        Me.m_move = New System.Windows.Forms.ToolStripMenuItem
        Me.m_delete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.m_removefromthelist = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.m_openfile = New System.Windows.Forms.ToolStripMenuItem
        Me.m_opencontaining = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.m_copypath = New System.Windows.Forms.ToolStripMenuItem
        Me.m_view = New System.Windows.Forms.ToolStripMenuItem
        Me.m_preview = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.EditColumnsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help = New System.Windows.Forms.ToolStripMenuItem
        Me.BuyNowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.pbar = New System.Windows.Forms.ToolStripProgressBar
        Me.lblProgress = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblTotal = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblDuplicates = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblTime = New System.Windows.Forms.ToolStripStatusLabel
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.sp_main.Panel1.SuspendLayout()
        Me.sp_main.Panel2.SuspendLayout()
        Me.sp_main.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ud_album, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ud_title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ud_artist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ud_filename, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.sp_second.Panel1.SuspendLayout()
        Me.sp_second.Panel2.SuspendLayout()
        Me.sp_second.SuspendLayout()
        CType(Me.dgvResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.c_menu.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sp_main
        '
        Me.sp_main.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.sp_main.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.sp_main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sp_main.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.sp_main.Location = New System.Drawing.Point(0, 55)
        Me.sp_main.Name = "sp_main"
        '
        'sp_main.Panel1
        '
        Me.sp_main.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.sp_main.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.sp_main.Panel1.Controls.Add(Me.cmdStop)
        Me.sp_main.Panel1.Controls.Add(Me.cmdSearch)
        Me.sp_main.Panel1.Controls.Add(Me.GroupBox2)
        Me.sp_main.Panel1.Controls.Add(Me.Label6)
        Me.sp_main.Panel1.Controls.Add(Me.GroupBox1)
        Me.sp_main.Panel1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.sp_main.Panel1MinSize = 280
        '
        'sp_main.Panel2
        '
        Me.sp_main.Panel2.Controls.Add(Me.sp_second)
        Me.sp_main.Size = New System.Drawing.Size(803, 502)
        Me.sp_main.SplitterDistance = 280
        Me.sp_main.SplitterWidth = 3
        Me.sp_main.TabIndex = 1
        '
        'cmdStop
        '
        Me.cmdStop.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdStop.Enabled = False
        Me.cmdStop.Location = New System.Drawing.Point(116, 378)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.Size = New System.Drawing.Size(100, 34)
        Me.cmdStop.TabIndex = 26
        Me.cmdStop.Text = "Cancel"
        Me.cmdStop.UseVisualStyleBackColor = True
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(10, 378)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(100, 34)
        Me.cmdSearch.TabIndex = 25
        Me.cmdSearch.Text = "Search"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.nudTimeDiff)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.ud_album)
        Me.GroupBox2.Controls.Add(Me.ud_title)
        Me.GroupBox2.Controls.Add(Me.ud_artist)
        Me.GroupBox2.Controls.Add(Me.ud_filename)
        Me.GroupBox2.Controls.Add(Me.chkTimeDiff)
        Me.GroupBox2.Controls.Add(Me.chkFilename)
        Me.GroupBox2.Controls.Add(Me.chkAlbumTitle)
        Me.GroupBox2.Controls.Add(Me.chkTitle)
        Me.GroupBox2.Controls.Add(Me.chkArtist)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 200)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(260, 163)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search Criteria"
        '
        'nudTimeDiff
        '
        Me.nudTimeDiff.Enabled = False
        Me.nudTimeDiff.Location = New System.Drawing.Point(176, 128)
        Me.nudTimeDiff.MaxLength = 5
        Me.nudTimeDiff.Name = "nudTimeDiff"
        Me.nudTimeDiff.Size = New System.Drawing.Size(47, 20)
        Me.nudTimeDiff.TabIndex = 24
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(225, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Sec."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(224, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "%"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(224, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 13)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "%"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(224, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "%"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(225, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "%"
        '
        'ud_album
        '
        Me.ud_album.Enabled = False
        Me.ud_album.Location = New System.Drawing.Point(176, 103)
        Me.ud_album.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.ud_album.Name = "ud_album"
        Me.ud_album.Size = New System.Drawing.Size(47, 20)
        Me.ud_album.TabIndex = 22
        Me.ud_album.Value = New Decimal(New Integer() {70, 0, 0, 0})
        '
        'ud_title
        '
        Me.ud_title.Enabled = False
        Me.ud_title.Location = New System.Drawing.Point(176, 77)
        Me.ud_title.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.ud_title.Name = "ud_title"
        Me.ud_title.Size = New System.Drawing.Size(47, 20)
        Me.ud_title.TabIndex = 22
        Me.ud_title.Value = New Decimal(New Integer() {70, 0, 0, 0})
        '
        'ud_artist
        '
        Me.ud_artist.Enabled = False
        Me.ud_artist.Location = New System.Drawing.Point(176, 51)
        Me.ud_artist.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.ud_artist.Name = "ud_artist"
        Me.ud_artist.Size = New System.Drawing.Size(47, 20)
        Me.ud_artist.TabIndex = 22
        Me.ud_artist.Value = New Decimal(New Integer() {70, 0, 0, 0})
        '
        'ud_filename
        '
        Me.ud_filename.Location = New System.Drawing.Point(176, 25)
        Me.ud_filename.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.ud_filename.Name = "ud_filename"
        Me.ud_filename.Size = New System.Drawing.Size(47, 20)
        Me.ud_filename.TabIndex = 22
        Me.ud_filename.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'chkTimeDiff
        '
        Me.chkTimeDiff.AutoSize = True
        Me.chkTimeDiff.Location = New System.Drawing.Point(10, 130)
        Me.chkTimeDiff.Name = "chkTimeDiff"
        Me.chkTimeDiff.Size = New System.Drawing.Size(124, 17)
        Me.chkTimeDiff.TabIndex = 20
        Me.chkTimeDiff.Text = "Max. time difference:"
        Me.chkTimeDiff.UseVisualStyleBackColor = True
        '
        'chkFilename
        '
        Me.chkFilename.AutoSize = True
        Me.chkFilename.Checked = True
        Me.chkFilename.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFilename.Location = New System.Drawing.Point(10, 26)
        Me.chkFilename.Name = "chkFilename"
        Me.chkFilename.Size = New System.Drawing.Size(115, 17)
        Me.chkFilename.TabIndex = 19
        Me.chkFilename.Text = "File name similarity:"
        Me.chkFilename.UseVisualStyleBackColor = True
        '
        'chkAlbumTitle
        '
        Me.chkAlbumTitle.AutoSize = True
        Me.chkAlbumTitle.Location = New System.Drawing.Point(10, 105)
        Me.chkAlbumTitle.Name = "chkAlbumTitle"
        Me.chkAlbumTitle.Size = New System.Drawing.Size(122, 17)
        Me.chkAlbumTitle.TabIndex = 18
        Me.chkAlbumTitle.Text = "Album Title similarity:"
        Me.chkAlbumTitle.UseVisualStyleBackColor = True
        '
        'chkTitle
        '
        Me.chkTitle.AutoSize = True
        Me.chkTitle.Location = New System.Drawing.Point(10, 78)
        Me.chkTitle.Name = "chkTitle"
        Me.chkTitle.Size = New System.Drawing.Size(90, 17)
        Me.chkTitle.TabIndex = 17
        Me.chkTitle.Text = "Title similarity:"
        Me.chkTitle.UseVisualStyleBackColor = True
        '
        'chkArtist
        '
        Me.chkArtist.AutoSize = True
        Me.chkArtist.Location = New System.Drawing.Point(10, 52)
        Me.chkArtist.Name = "chkArtist"
        Me.chkArtist.Size = New System.Drawing.Size(93, 17)
        Me.chkArtist.TabIndex = 16
        Me.chkArtist.Text = "Artist similarity:"
        Me.chkArtist.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label6.Location = New System.Drawing.Point(196, 271)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Sec."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkRecSearch)
        Me.GroupBox1.Controls.Add(Me.RemoveFolder)
        Me.GroupBox1.Controls.Add(Me.AddFolder)
        Me.GroupBox1.Controls.Add(Me.lstFolders)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(259, 176)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search Location"
        '
        'chkRecSearch
        '
        Me.chkRecSearch.AutoSize = True
        Me.chkRecSearch.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRecSearch.Checked = True
        Me.chkRecSearch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRecSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRecSearch.Location = New System.Drawing.Point(10, 146)
        Me.chkRecSearch.Name = "chkRecSearch"
        Me.chkRecSearch.Size = New System.Drawing.Size(125, 18)
        Me.chkRecSearch.TabIndex = 10
        Me.chkRecSearch.Text = "Search Sub-Folders"
        Me.chkRecSearch.UseVisualStyleBackColor = True
        '
        'RemoveFolder
        '
        Me.RemoveFolder.AutoSize = True
        Me.RemoveFolder.Location = New System.Drawing.Point(201, 148)
        Me.RemoveFolder.Name = "RemoveFolder"
        Me.RemoveFolder.Size = New System.Drawing.Size(47, 13)
        Me.RemoveFolder.TabIndex = 9
        Me.RemoveFolder.TabStop = True
        Me.RemoveFolder.Text = "Remove"
        '
        'AddFolder
        '
        Me.AddFolder.AutoSize = True
        Me.AddFolder.Location = New System.Drawing.Point(141, 148)
        Me.AddFolder.Name = "AddFolder"
        Me.AddFolder.Size = New System.Drawing.Size(58, 13)
        Me.AddFolder.TabIndex = 9
        Me.AddFolder.TabStop = True
        Me.AddFolder.Text = "Add Folder"
        '
        'lstFolders
        '
        Me.lstFolders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstFolders.FormattingEnabled = True
        Me.lstFolders.Location = New System.Drawing.Point(10, 19)
        Me.lstFolders.Name = "lstFolders"
        Me.lstFolders.Size = New System.Drawing.Size(234, 121)
        Me.lstFolders.TabIndex = 8
        '
        'sp_second
        '
        Me.sp_second.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.sp_second.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.sp_second.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sp_second.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.sp_second.ForeColor = System.Drawing.Color.DarkCyan
        Me.sp_second.Location = New System.Drawing.Point(0, 0)
        Me.sp_second.Name = "sp_second"
        Me.sp_second.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'sp_second.Panel1
        '
        Me.sp_second.Panel1.Controls.Add(Me.dgvResult)
        '
        'sp_second.Panel2
        '
        Me.sp_second.Panel2.Controls.Add(Me.FL)
        Me.sp_second.Panel2.Controls.Add(Me.Panel1)
        Me.sp_second.Panel2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sp_second.Size = New System.Drawing.Size(520, 502)
        Me.sp_second.SplitterDistance = 358
        Me.sp_second.SplitterWidth = 3
        Me.sp_second.TabIndex = 2
        '
        'dgvResult
        '
        Me.dgvResult.AllowUserToAddRows = False
        Me.dgvResult.AllowUserToDeleteRows = False
        Me.dgvResult.AllowUserToOrderColumns = True
        Me.dgvResult.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvResult.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvResult.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvResult.ColumnHeadersHeight = 35
        Me.dgvResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvResult.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sel, Me.FileName, Me.Extension, Me.FileSize, Me.LastModified, Me.Similarity, Me.Group, Me.Artist, Me.Album, Me.Title, Me.Genre, Me.Length, Me.BitRate, Me.FullPath, Me.File_ID})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.DarkCyan
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvResult.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgvResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvResult.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvResult.Location = New System.Drawing.Point(0, 0)
        Me.dgvResult.Name = "dgvResult"
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvResult.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvResult.RowHeadersVisible = False
        Me.dgvResult.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvResult.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvResult.Size = New System.Drawing.Size(516, 354)
        Me.dgvResult.TabIndex = 1
        '
        'Sel
        '
        Me.Sel.HeaderText = ""
        Me.Sel.Name = "Sel"
        Me.Sel.ReadOnly = True
        Me.Sel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Sel.TrueValue = "True"
        Me.Sel.Width = 20
        '
        'FileName
        '
        Me.FileName.HeaderText = "File Name"
        Me.FileName.Name = "FileName"
        Me.FileName.ReadOnly = True
        Me.FileName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FileName.Width = 130
        '
        'Extension
        '
        Me.Extension.HeaderText = "Ext"
        Me.Extension.Name = "Extension"
        Me.Extension.ReadOnly = True
        Me.Extension.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Extension.Width = 35
        '
        'FileSize
        '
        Me.FileSize.HeaderText = "Size (Bytes)"
        Me.FileSize.Name = "FileSize"
        Me.FileSize.ReadOnly = True
        Me.FileSize.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FileSize.Width = 70
        '
        'LastModified
        '
        Me.LastModified.HeaderText = "Last Modified"
        Me.LastModified.Name = "LastModified"
        Me.LastModified.ReadOnly = True
        Me.LastModified.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LastModified.Width = 130
        '
        'Similarity
        '
        Me.Similarity.HeaderText = "Similarity %"
        Me.Similarity.Name = "Similarity"
        Me.Similarity.ReadOnly = True
        Me.Similarity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Similarity.Width = 65
        '
        'Group
        '
        Me.Group.HeaderText = "Group"
        Me.Group.Name = "Group"
        Me.Group.ReadOnly = True
        Me.Group.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Group.Width = 40
        '
        'Artist
        '
        Me.Artist.HeaderText = "Artist"
        Me.Artist.Name = "Artist"
        Me.Artist.ReadOnly = True
        Me.Artist.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Album
        '
        Me.Album.HeaderText = "Album"
        Me.Album.Name = "Album"
        Me.Album.ReadOnly = True
        Me.Album.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Title
        '
        Me.Title.HeaderText = "Title"
        Me.Title.Name = "Title"
        Me.Title.ReadOnly = True
        Me.Title.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Genre
        '
        Me.Genre.HeaderText = "Genre"
        Me.Genre.Name = "Genre"
        Me.Genre.ReadOnly = True
        Me.Genre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Genre.Width = 60
        '
        'Length
        '
        Me.Length.HeaderText = "Length"
        Me.Length.Name = "Length"
        Me.Length.ReadOnly = True
        Me.Length.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Length.Width = 50
        '
        'BitRate
        '
        Me.BitRate.HeaderText = "Bit Rate"
        Me.BitRate.Name = "BitRate"
        Me.BitRate.ReadOnly = True
        Me.BitRate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BitRate.Width = 50
        '
        'FullPath
        '
        Me.FullPath.HeaderText = "File Path"
        Me.FullPath.Name = "FullPath"
        Me.FullPath.ReadOnly = True
        Me.FullPath.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FullPath.Width = 200
        '
        'File_ID
        '
        Me.File_ID.HeaderText = "File ID"
        Me.File_ID.Name = "File_ID"
        Me.File_ID.ReadOnly = True
        '
        'FL
        '
        Me.FL.AutoScroll = True
        Me.FL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FL.Location = New System.Drawing.Point(0, 26)
        Me.FL.Name = "FL"
        Me.FL.Size = New System.Drawing.Size(516, 111)
        Me.FL.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(516, 26)
        Me.Panel1.TabIndex = 0
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.LinkLabel1.Location = New System.Drawing.Point(483, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.LinkLabel1.Size = New System.Drawing.Size(33, 16)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Close"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.SystemColors.Menu
        Me.Label7.Location = New System.Drawing.Point(6, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Preview Window"
        '
        'c_menu
        '
        Me.c_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.c_quick, Me.ToolStripMenuItem11, Me.c_copy, Me.c_move, Me.c_delete, Me.ToolStripMenuItem12, Me.c_removefromthelist, Me.ToolStripMenuItem13, Me.c_openfile, Me.c_opencontaining})
        Me.c_menu.Name = "ContextMenuStrip1"
        Me.c_menu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.c_menu.ShowImageMargin = False
        Me.c_menu.Size = New System.Drawing.Size(212, 176)
        '
        'c_quick
        '
        Me.c_quick.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.c_none, Me.c_invertmark, Me.c_markallduplicates, Me.ToolStripMenuItem15, Me.c_markselected, Me.c_unmarkselected})
        Me.c_quick.Name = "c_quick"
        Me.c_quick.Size = New System.Drawing.Size(211, 22)
        Me.c_quick.Text = "Quick Mark"
        '
        'c_none
        '
        Me.c_none.Name = "c_none"
        Me.c_none.Size = New System.Drawing.Size(174, 22)
        Me.c_none.Text = "None"
        '
        'c_invertmark
        '
        Me.c_invertmark.Name = "c_invertmark"
        Me.c_invertmark.Size = New System.Drawing.Size(174, 22)
        Me.c_invertmark.Text = "Invert Mark"
        '
        'c_markallduplicates
        '
        Me.c_markallduplicates.Name = "c_markallduplicates"
        Me.c_markallduplicates.Size = New System.Drawing.Size(174, 22)
        Me.c_markallduplicates.Text = "Mark All Duplicates"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(171, 6)
        '
        'c_markselected
        '
        Me.c_markselected.Name = "c_markselected"
        Me.c_markselected.Size = New System.Drawing.Size(174, 22)
        Me.c_markselected.Text = "Mark Selected"
        '
        'c_unmarkselected
        '
        Me.c_unmarkselected.Name = "c_unmarkselected"
        Me.c_unmarkselected.Size = New System.Drawing.Size(174, 22)
        Me.c_unmarkselected.Text = "Unmark Selected"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(208, 6)
        '
        'c_copy
        '
        Me.c_copy.Name = "c_copy"
        Me.c_copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.c_copy.Size = New System.Drawing.Size(211, 22)
        Me.c_copy.Text = "Copy"
        '
        'c_move
        '
        Me.c_move.Name = "c_move"
        Me.c_move.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.c_move.Size = New System.Drawing.Size(211, 22)
        Me.c_move.Text = "Move"
        '
        'c_delete
        '
        Me.c_delete.Name = "c_delete"
        Me.c_delete.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.c_delete.Size = New System.Drawing.Size(211, 22)
        Me.c_delete.Text = "Delete"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(208, 6)
        '
        'c_removefromthelist
        '
        Me.c_removefromthelist.Name = "c_removefromthelist"
        Me.c_removefromthelist.Size = New System.Drawing.Size(211, 22)
        Me.c_removefromthelist.Text = "Remove from the list"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(208, 6)
        '
        'c_openfile
        '
        Me.c_openfile.Name = "c_openfile"
        Me.c_openfile.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.c_openfile.Size = New System.Drawing.Size(211, 22)
        Me.c_openfile.Text = "Open File"
        '
        'c_opencontaining
        '
        Me.c_opencontaining.Name = "c_opencontaining"
        Me.c_opencontaining.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.c_opencontaining.Size = New System.Drawing.Size(211, 22)
        Me.c_opencontaining.Text = "Open Containing Folder"
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(98, 2)
        Me.ToolStripContainer1.Location = New System.Drawing.Point(88, 33)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(98, 27)
        Me.ToolStripContainer1.TabIndex = 0
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(22, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_scan, Me.t_cancel, Me.ToolStripSeparator1, Me.t_mark, Me.ToolStripButton8, Me.t_copy, Me.t_move, Me.t_delete, Me.ToolStripSeparator2, Me.t_preview, Me.t_export})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(803, 31)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        't_scan
        '
        Me.t_scan.Image = CType(resources.GetObject("t_scan.Image"), System.Drawing.Image)
        Me.t_scan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.t_scan.Name = "t_scan"
        Me.t_scan.Size = New System.Drawing.Size(56, 28)
        Me.t_scan.Text = "Scan"
        '
        't_cancel
        '
        Me.t_cancel.Enabled = False
        Me.t_cancel.Image = CType(resources.GetObject("t_cancel.Image"), System.Drawing.Image)
        Me.t_cancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.t_cancel.Name = "t_cancel"
        Me.t_cancel.Size = New System.Drawing.Size(65, 28)
        Me.t_cancel.Text = "Cancel"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        't_mark
        '
        Me.t_mark.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_marknone, Me.t_marksmart, Me.t_invertmark, Me.t_markallduplicates, Me.Spliter, Me.t_markselected, Me.t_unmarkselected})
        Me.t_mark.Image = CType(resources.GetObject("t_mark.Image"), System.Drawing.Image)
        Me.t_mark.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.t_mark.Name = "t_mark"
        Me.t_mark.Size = New System.Drawing.Size(65, 28)
        Me.t_mark.Text = "Mark"
        '
        't_marknone
        '
        Me.t_marknone.Name = "t_marknone"
        Me.t_marknone.Size = New System.Drawing.Size(174, 22)
        Me.t_marknone.Text = "Mark None"
        '
        't_marksmart
        '
        Me.t_marksmart.Name = "t_marksmart"
        Me.t_marksmart.Size = New System.Drawing.Size(171, 6)
        '
        't_invertmark
        '
        Me.t_invertmark.Name = "t_invertmark"
        Me.t_invertmark.Size = New System.Drawing.Size(174, 22)
        Me.t_invertmark.Text = "Invert Mark"
        '
        't_markallduplicates
        '
        Me.t_markallduplicates.Name = "t_markallduplicates"
        Me.t_markallduplicates.Size = New System.Drawing.Size(174, 22)
        Me.t_markallduplicates.Text = "Mark All Duplicates"
        '
        'Spliter
        '
        Me.Spliter.Name = "Spliter"
        Me.Spliter.Size = New System.Drawing.Size(171, 6)
        '
        't_markselected
        '
        Me.t_markselected.Name = "t_markselected"
        Me.t_markselected.Size = New System.Drawing.Size(174, 22)
        Me.t_markselected.Text = "Mark Selected"
        '
        't_unmarkselected
        '
        Me.t_unmarkselected.Name = "t_unmarkselected"
        Me.t_unmarkselected.Size = New System.Drawing.Size(174, 22)
        Me.t_unmarkselected.Text = "Unmark Selected"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(6, 31)
        '
        't_copy
        '
        Me.t_copy.Image = CType(resources.GetObject("t_copy.Image"), System.Drawing.Image)
        Me.t_copy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.t_copy.Name = "t_copy"
        Me.t_copy.Size = New System.Drawing.Size(58, 28)
        Me.t_copy.Text = "Copy"
        '
        't_move
        '
        Me.t_move.Image = CType(resources.GetObject("t_move.Image"), System.Drawing.Image)
        Me.t_move.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.t_move.Name = "t_move"
        Me.t_move.Size = New System.Drawing.Size(59, 28)
        Me.t_move.Text = "Move"
        '
        't_delete
        '
        Me.t_delete.Image = CType(resources.GetObject("t_delete.Image"), System.Drawing.Image)
        Me.t_delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.t_delete.Name = "t_delete"
        Me.t_delete.Size = New System.Drawing.Size(64, 28)
        Me.t_delete.Text = "Delete"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        't_preview
        '
        Me.t_preview.Image = CType(resources.GetObject("t_preview.Image"), System.Drawing.Image)
        Me.t_preview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.t_preview.Name = "t_preview"
        Me.t_preview.Size = New System.Drawing.Size(71, 28)
        Me.t_preview.Text = "Preview"
        '
        't_export
        '
        Me.t_export.Image = CType(resources.GetObject("t_export.Image"), System.Drawing.Image)
        Me.t_export.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.t_export.Name = "t_export"
        Me.t_export.Size = New System.Drawing.Size(65, 28)
        Me.t_export.Text = "Export"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AllowMerge = False
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_file, Me.m_action, Me.m_view, Me.m_help})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.ShowItemToolTips = True
        Me.MenuStrip1.Size = New System.Drawing.Size(803, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'm_file
        '
        Me.m_file.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_scan, Me.m_cancel, Me.CloseToolStripMenuItem, Me.m_export, Me.ToolStripMenuItem1, Me.m_exit})
        Me.m_file.Name = "m_file"
        Me.m_file.Size = New System.Drawing.Size(35, 20)
        Me.m_file.Text = "File"
        '
        'm_scan
        '
        Me.m_scan.Name = "m_scan"
        Me.m_scan.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.m_scan.Size = New System.Drawing.Size(155, 22)
        Me.m_scan.Text = "Scan"
        '
        'm_cancel
        '
        Me.m_cancel.Enabled = False
        Me.m_cancel.Name = "m_cancel"
        Me.m_cancel.Size = New System.Drawing.Size(155, 22)
        Me.m_cancel.Text = "&Cancel"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(152, 6)
        '
        'm_export
        '
        Me.m_export.Name = "m_export"
        Me.m_export.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.m_export.Size = New System.Drawing.Size(155, 22)
        Me.m_export.Text = "Export"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(152, 6)
        '
        'm_exit
        '
        Me.m_exit.Name = "m_exit"
        Me.m_exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.m_exit.Size = New System.Drawing.Size(155, 22)
        Me.m_exit.Text = "Close"
        '
        'm_action
        '
        Me.m_action.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_quick, Me.ToolStripMenuItem4, Me.m_copy, Me.m_move, Me.m_delete, Me.ToolStripMenuItem5, Me.m_removefromthelist, Me.ToolStripMenuItem6, Me.m_openfile, Me.m_opencontaining, Me.ToolStripMenuItem7, Me.m_copypath})
        Me.m_action.Name = "m_action"
        Me.m_action.Size = New System.Drawing.Size(49, 20)
        Me.m_action.Text = "Action"
        '
        'm_quick
        '
        Me.m_quick.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_none, Me.m_invertmark, Me.m_markall, Me.ToolStripMenuItem9, Me.m_markselected, Me.m_unmarkselected})
        Me.m_quick.Name = "m_quick"
        Me.m_quick.Size = New System.Drawing.Size(236, 22)
        Me.m_quick.Text = "Quick Mark"
        '
        'm_none
        '
        Me.m_none.Name = "m_none"
        Me.m_none.Size = New System.Drawing.Size(174, 22)
        Me.m_none.Text = "None"
        '
        'm_invertmark
        '
        Me.m_invertmark.Name = "m_invertmark"
        Me.m_invertmark.Size = New System.Drawing.Size(174, 22)
        Me.m_invertmark.Text = "Invert Mark"
        '
        'm_markall
        '
        Me.m_markall.Name = "m_markall"
        Me.m_markall.Size = New System.Drawing.Size(174, 22)
        Me.m_markall.Text = "Mark All Duplicates"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(171, 6)
        '
        'm_markselected
        '
        Me.m_markselected.Name = "m_markselected"
        Me.m_markselected.Size = New System.Drawing.Size(174, 22)
        Me.m_markselected.Text = "Mark Selected"
        '
        'm_unmarkselected
        '
        Me.m_unmarkselected.Name = "m_unmarkselected"
        Me.m_unmarkselected.Size = New System.Drawing.Size(174, 22)
        Me.m_unmarkselected.Text = "Unmark Selected"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(233, 6)
        '
        'm_copy
        '
        Me.m_copy.Name = "m_copy"
        Me.m_copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.m_copy.Size = New System.Drawing.Size(236, 22)
        Me.m_copy.Text = "Copy"
        '
        'm_move
        '
        Me.m_move.Name = "m_move"
        Me.m_move.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.m_move.Size = New System.Drawing.Size(236, 22)
        Me.m_move.Text = "Move"
        '
        'm_delete
        '
        Me.m_delete.Name = "m_delete"
        Me.m_delete.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.m_delete.Size = New System.Drawing.Size(236, 22)
        Me.m_delete.Text = "Delete"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(233, 6)
        '
        'm_removefromthelist
        '
        Me.m_removefromthelist.Name = "m_removefromthelist"
        Me.m_removefromthelist.Size = New System.Drawing.Size(236, 22)
        Me.m_removefromthelist.Text = "Remove from the list"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(233, 6)
        '
        'm_openfile
        '
        Me.m_openfile.Name = "m_openfile"
        Me.m_openfile.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.m_openfile.Size = New System.Drawing.Size(236, 22)
        Me.m_openfile.Text = "Open File"
        '
        'm_opencontaining
        '
        Me.m_opencontaining.Name = "m_opencontaining"
        Me.m_opencontaining.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.m_opencontaining.Size = New System.Drawing.Size(236, 22)
        Me.m_opencontaining.Text = "Open Containing Folder"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(233, 6)
        '
        'm_copypath
        '
        Me.m_copypath.Name = "m_copypath"
        Me.m_copypath.Size = New System.Drawing.Size(236, 22)
        Me.m_copypath.Text = "Copy path to clipboard"
        '
        'm_view
        '
        Me.m_view.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_preview, Me.ToolStripMenuItem2, Me.EditColumnsToolStripMenuItem})
        Me.m_view.Name = "m_view"
        Me.m_view.Size = New System.Drawing.Size(41, 20)
        Me.m_view.Text = "View"
        '
        'm_preview
        '
        Me.m_preview.Checked = True
        Me.m_preview.CheckState = System.Windows.Forms.CheckState.Checked
        Me.m_preview.Name = "m_preview"
        Me.m_preview.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.m_preview.Size = New System.Drawing.Size(206, 22)
        Me.m_preview.Text = "Preview Window"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(203, 6)
        '
        'EditColumnsToolStripMenuItem
        '
        Me.EditColumnsToolStripMenuItem.Name = "EditColumnsToolStripMenuItem"
        Me.EditColumnsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.EditColumnsToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.EditColumnsToolStripMenuItem.Text = "Chose Details"
        '
        'm_help
        '
        Me.m_help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuyNowToolStripMenuItem, Me.ToolStripMenuItem3, Me.AboutToolStripMenuItem})
        Me.m_help.Name = "m_help"
        Me.m_help.Size = New System.Drawing.Size(40, 20)
        Me.m_help.Text = "Help"
        '
        'BuyNowToolStripMenuItem
        '
        Me.BuyNowToolStripMenuItem.Name = "BuyNowToolStripMenuItem"
        Me.BuyNowToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.BuyNowToolStripMenuItem.Text = "Buy Now"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(124, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AllowMerge = False
        Me.StatusStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pbar, Me.lblProgress, Me.lblTotal, Me.lblDuplicates, Me.lblTime})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 557)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(803, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'pbar
        '
        Me.pbar.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pbar.Name = "pbar"
        Me.pbar.Size = New System.Drawing.Size(180, 17)
        Me.pbar.Step = 1
        Me.pbar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbar.Visible = False
        '
        'lblProgress
        '
        Me.lblProgress.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lblProgress.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(538, 17)
        Me.lblProgress.Spring = True
        Me.lblProgress.Text = "Please select path to scan."
        Me.lblProgress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotal
        '
        Me.lblTotal.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lblTotal.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.lblTotal.Size = New System.Drawing.Size(89, 17)
        Me.lblTotal.Text = "Total Files : "
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDuplicates
        '
        Me.lblDuplicates.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lblDuplicates.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.lblDuplicates.Name = "lblDuplicates"
        Me.lblDuplicates.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.lblDuplicates.Size = New System.Drawing.Size(90, 17)
        Me.lblDuplicates.Text = "Duplicates : "
        Me.lblDuplicates.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTime
        '
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.lblTime.Size = New System.Drawing.Size(71, 17)
        Me.lblTime.Text = "00:00:00"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'newMainFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdStop
        Me.ClientSize = New System.Drawing.Size(803, 579)
        Me.Controls.Add(Me.sp_main)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "newMainFrm"
        Me.Text = "Mp3 Duplicate Finder v1.0"
        Me.sp_main.Panel1.ResumeLayout(False)
        Me.sp_main.Panel1.PerformLayout()
        Me.sp_main.Panel2.ResumeLayout(False)
        Me.sp_main.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.ud_album, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ud_title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ud_artist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ud_filename, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.sp_second.Panel1.ResumeLayout(False)
        Me.sp_second.Panel2.ResumeLayout(False)
        Me.sp_second.ResumeLayout(False)
        CType(Me.dgvResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.c_menu.ResumeLayout(False)
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
