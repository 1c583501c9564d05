<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.txtMyVideos = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMyMusic = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMyPictures = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSendTo = New System.Windows.Forms.TextBox()
        Me.txtRecent = New System.Windows.Forms.TextBox()
        Me.txtDownloads = New System.Windows.Forms.TextBox()
        Me.txtMyDocuments = New System.Windows.Forms.TextBox()
        Me.txtDesktop = New System.Windows.Forms.TextBox()
        Me.txtFavorites = New System.Windows.Forms.TextBox()
        Me._Label1_8 = New System.Windows.Forms.Label()
        Me._Label1_7 = New System.Windows.Forms.Label()
        Me._Label1_6 = New System.Windows.Forms.Label()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.chkMyVideos = New System.Windows.Forms.CheckBox()
        Me.chkMyMusic = New System.Windows.Forms.CheckBox()
        Me.chkMyPictures = New System.Windows.Forms.CheckBox()
        Me.chkSendTo = New System.Windows.Forms.CheckBox()
        Me.chkRecent = New System.Windows.Forms.CheckBox()
        Me.chkDownload = New System.Windows.Forms.CheckBox()
        Me.chkFavorite = New System.Windows.Forms.CheckBox()
        Me.chkDesktop = New System.Windows.Forms.CheckBox()
        Me.chkMyDocuments = New System.Windows.Forms.CheckBox()
        Me.txtNewMyVideos = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNewMyMusic = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNewMyPictures = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNewSendTo = New System.Windows.Forms.TextBox()
        Me.txtNewRecent = New System.Windows.Forms.TextBox()
        Me.txtNewDownloads = New System.Windows.Forms.TextBox()
        Me.txtNewFavorites = New System.Windows.Forms.TextBox()
        Me.txtNewDesktop = New System.Windows.Forms.TextBox()
        Me.txtNewMyDocuments = New System.Windows.Forms.TextBox()
        Me._Label1_11 = New System.Windows.Forms.Label()
        Me._Label1_10 = New System.Windows.Forms.Label()
        Me._Label1_9 = New System.Windows.Forms.Label()
        Me._Label1_5 = New System.Windows.Forms.Label()
        Me._Label1_4 = New System.Windows.Forms.Label()
        Me._Label1_3 = New System.Windows.Forms.Label()
        Me.cmdModifyLocation = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdDefault = New System.Windows.Forms.Button()
        Me.OptionCopy = New System.Windows.Forms.RadioButton()
        Me.OptionMove = New System.Windows.Forms.RadioButton()
        Me.OptionDont = New System.Windows.Forms.RadioButton()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboUser = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdBackupOriginal = New System.Windows.Forms.Button()
        Me.chkDontMove = New System.Windows.Forms.CheckBox()
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdGetLatestVersion = New System.Windows.Forms.Button()
        Me.lblDownloadStatus = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmdDesktopIcons = New System.Windows.Forms.ToolStripButton()
        Me.cmdDeleteTeamsStartup = New System.Windows.Forms.ToolStripButton()
        Me.cmdClearTeamCache = New System.Windows.Forms.ToolStripButton()
        Me.cmdMakeOfficeIcons = New System.Windows.Forms.ToolStripButton()
        Me.cmdRegional = New System.Windows.Forms.ToolStripButton()
        Me.cmdExplorer = New System.Windows.Forms.ToolStripButton()
        Me.btnUpdate = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxDownload = New System.Windows.Forms.GroupBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxDownload.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txtMyVideos)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.txtMyMusic)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.txtMyPictures)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.txtSendTo)
        Me.Frame1.Controls.Add(Me.txtRecent)
        Me.Frame1.Controls.Add(Me.txtDownloads)
        Me.Frame1.Controls.Add(Me.txtMyDocuments)
        Me.Frame1.Controls.Add(Me.txtDesktop)
        Me.Frame1.Controls.Add(Me.txtFavorites)
        Me.Frame1.Controls.Add(Me._Label1_8)
        Me.Frame1.Controls.Add(Me._Label1_7)
        Me.Frame1.Controls.Add(Me._Label1_6)
        Me.Frame1.Controls.Add(Me._Label1_0)
        Me.Frame1.Controls.Add(Me._Label1_1)
        Me.Frame1.Controls.Add(Me._Label1_2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 120)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(451, 201)
        Me.Frame1.TabIndex = 6
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Present Folder Locations"
        '
        'txtMyVideos
        '
        Me.txtMyVideos.AcceptsReturn = True
        Me.txtMyVideos.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtMyVideos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMyVideos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMyVideos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMyVideos.Location = New System.Drawing.Point(105, 172)
        Me.txtMyVideos.MaxLength = 0
        Me.txtMyVideos.Name = "txtMyVideos"
        Me.txtMyVideos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMyVideos.Size = New System.Drawing.Size(333, 13)
        Me.txtMyVideos.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(39, 172)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "My Videos:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMyMusic
        '
        Me.txtMyMusic.AcceptsReturn = True
        Me.txtMyMusic.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtMyMusic.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMyMusic.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMyMusic.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMyMusic.Location = New System.Drawing.Point(105, 153)
        Me.txtMyMusic.MaxLength = 0
        Me.txtMyMusic.Name = "txtMyMusic"
        Me.txtMyMusic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMyMusic.Size = New System.Drawing.Size(333, 13)
        Me.txtMyMusic.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(39, 153)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "My Music:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMyPictures
        '
        Me.txtMyPictures.AcceptsReturn = True
        Me.txtMyPictures.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtMyPictures.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMyPictures.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMyPictures.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMyPictures.Location = New System.Drawing.Point(105, 134)
        Me.txtMyPictures.MaxLength = 0
        Me.txtMyPictures.Name = "txtMyPictures"
        Me.txtMyPictures.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMyPictures.Size = New System.Drawing.Size(333, 13)
        Me.txtMyPictures.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(9, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "My Pictures:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSendTo
        '
        Me.txtSendTo.AcceptsReturn = True
        Me.txtSendTo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSendTo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSendTo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSendTo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSendTo.Location = New System.Drawing.Point(105, 115)
        Me.txtSendTo.MaxLength = 0
        Me.txtSendTo.Name = "txtSendTo"
        Me.txtSendTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSendTo.Size = New System.Drawing.Size(333, 13)
        Me.txtSendTo.TabIndex = 12
        '
        'txtRecent
        '
        Me.txtRecent.AcceptsReturn = True
        Me.txtRecent.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtRecent.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRecent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRecent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRecent.Location = New System.Drawing.Point(105, 97)
        Me.txtRecent.MaxLength = 0
        Me.txtRecent.Name = "txtRecent"
        Me.txtRecent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRecent.Size = New System.Drawing.Size(333, 13)
        Me.txtRecent.TabIndex = 10
        '
        'txtDownloads
        '
        Me.txtDownloads.AcceptsReturn = True
        Me.txtDownloads.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtDownloads.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDownloads.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDownloads.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDownloads.Location = New System.Drawing.Point(105, 79)
        Me.txtDownloads.MaxLength = 0
        Me.txtDownloads.Name = "txtDownloads"
        Me.txtDownloads.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDownloads.Size = New System.Drawing.Size(333, 13)
        Me.txtDownloads.TabIndex = 8
        '
        'txtMyDocuments
        '
        Me.txtMyDocuments.AcceptsReturn = True
        Me.txtMyDocuments.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtMyDocuments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMyDocuments.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMyDocuments.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMyDocuments.Location = New System.Drawing.Point(105, 24)
        Me.txtMyDocuments.MaxLength = 0
        Me.txtMyDocuments.Name = "txtMyDocuments"
        Me.txtMyDocuments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMyDocuments.Size = New System.Drawing.Size(333, 13)
        Me.txtMyDocuments.TabIndex = 1
        '
        'txtDesktop
        '
        Me.txtDesktop.AcceptsReturn = True
        Me.txtDesktop.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtDesktop.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDesktop.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDesktop.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDesktop.Location = New System.Drawing.Point(105, 42)
        Me.txtDesktop.MaxLength = 0
        Me.txtDesktop.Name = "txtDesktop"
        Me.txtDesktop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDesktop.Size = New System.Drawing.Size(333, 13)
        Me.txtDesktop.TabIndex = 4
        '
        'txtFavorites
        '
        Me.txtFavorites.AcceptsReturn = True
        Me.txtFavorites.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtFavorites.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFavorites.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFavorites.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFavorites.Location = New System.Drawing.Point(105, 60)
        Me.txtFavorites.MaxLength = 0
        Me.txtFavorites.Name = "txtFavorites"
        Me.txtFavorites.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFavorites.Size = New System.Drawing.Size(333, 13)
        Me.txtFavorites.TabIndex = 6
        '
        '_Label1_8
        '
        Me._Label1_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_8.Location = New System.Drawing.Point(39, 115)
        Me._Label1_8.Name = "_Label1_8"
        Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_8.Size = New System.Drawing.Size(64, 13)
        Me._Label1_8.TabIndex = 11
        Me._Label1_8.Text = "SendTo:"
        Me._Label1_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_7
        '
        Me._Label1_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_7.Location = New System.Drawing.Point(39, 97)
        Me._Label1_7.Name = "_Label1_7"
        Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_7.Size = New System.Drawing.Size(64, 13)
        Me._Label1_7.TabIndex = 9
        Me._Label1_7.Text = "Recent:"
        Me._Label1_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_6
        '
        Me._Label1_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_6.Location = New System.Drawing.Point(39, 79)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(64, 13)
        Me._Label1_6.TabIndex = 7
        Me._Label1_6.Text = "Downloads"
        Me._Label1_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_0.Location = New System.Drawing.Point(9, 24)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(94, 13)
        Me._Label1_0.TabIndex = 0
        Me._Label1_0.Text = "My Documents:"
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_1.Location = New System.Drawing.Point(9, 42)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(94, 13)
        Me._Label1_1.TabIndex = 3
        Me._Label1_1.Text = "Desktop:"
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_2.Location = New System.Drawing.Point(9, 60)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(94, 13)
        Me._Label1_2.TabIndex = 5
        Me._Label1_2.Text = "Favorites:"
        Me._Label1_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.chkMyVideos)
        Me.Frame2.Controls.Add(Me.chkMyMusic)
        Me.Frame2.Controls.Add(Me.chkMyPictures)
        Me.Frame2.Controls.Add(Me.chkSendTo)
        Me.Frame2.Controls.Add(Me.chkRecent)
        Me.Frame2.Controls.Add(Me.chkDownload)
        Me.Frame2.Controls.Add(Me.chkFavorite)
        Me.Frame2.Controls.Add(Me.chkDesktop)
        Me.Frame2.Controls.Add(Me.chkMyDocuments)
        Me.Frame2.Controls.Add(Me.txtNewMyVideos)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.txtNewMyMusic)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.txtNewMyPictures)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.txtNewSendTo)
        Me.Frame2.Controls.Add(Me.txtNewRecent)
        Me.Frame2.Controls.Add(Me.txtNewDownloads)
        Me.Frame2.Controls.Add(Me.txtNewFavorites)
        Me.Frame2.Controls.Add(Me.txtNewDesktop)
        Me.Frame2.Controls.Add(Me.txtNewMyDocuments)
        Me.Frame2.Controls.Add(Me._Label1_11)
        Me.Frame2.Controls.Add(Me._Label1_10)
        Me.Frame2.Controls.Add(Me._Label1_9)
        Me.Frame2.Controls.Add(Me._Label1_5)
        Me.Frame2.Controls.Add(Me._Label1_4)
        Me.Frame2.Controls.Add(Me._Label1_3)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(469, 120)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(457, 201)
        Me.Frame2.TabIndex = 10
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "New Folder Locations"
        '
        'chkMyVideos
        '
        Me.chkMyVideos.AutoSize = True
        Me.chkMyVideos.Checked = True
        Me.chkMyVideos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMyVideos.Location = New System.Drawing.Point(427, 171)
        Me.chkMyVideos.Name = "chkMyVideos"
        Me.chkMyVideos.Size = New System.Drawing.Size(15, 14)
        Me.chkMyVideos.TabIndex = 26
        Me.chkMyVideos.UseVisualStyleBackColor = True
        '
        'chkMyMusic
        '
        Me.chkMyMusic.AutoSize = True
        Me.chkMyMusic.Checked = True
        Me.chkMyMusic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMyMusic.Location = New System.Drawing.Point(427, 152)
        Me.chkMyMusic.Name = "chkMyMusic"
        Me.chkMyMusic.Size = New System.Drawing.Size(15, 14)
        Me.chkMyMusic.TabIndex = 25
        Me.chkMyMusic.UseVisualStyleBackColor = True
        '
        'chkMyPictures
        '
        Me.chkMyPictures.AutoSize = True
        Me.chkMyPictures.Checked = True
        Me.chkMyPictures.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMyPictures.Location = New System.Drawing.Point(427, 134)
        Me.chkMyPictures.Name = "chkMyPictures"
        Me.chkMyPictures.Size = New System.Drawing.Size(15, 14)
        Me.chkMyPictures.TabIndex = 24
        Me.chkMyPictures.UseVisualStyleBackColor = True
        '
        'chkSendTo
        '
        Me.chkSendTo.AutoSize = True
        Me.chkSendTo.Checked = True
        Me.chkSendTo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSendTo.Location = New System.Drawing.Point(427, 116)
        Me.chkSendTo.Name = "chkSendTo"
        Me.chkSendTo.Size = New System.Drawing.Size(15, 14)
        Me.chkSendTo.TabIndex = 23
        Me.chkSendTo.UseVisualStyleBackColor = True
        '
        'chkRecent
        '
        Me.chkRecent.AutoSize = True
        Me.chkRecent.Checked = True
        Me.chkRecent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRecent.Location = New System.Drawing.Point(427, 97)
        Me.chkRecent.Name = "chkRecent"
        Me.chkRecent.Size = New System.Drawing.Size(15, 14)
        Me.chkRecent.TabIndex = 22
        Me.chkRecent.UseVisualStyleBackColor = True
        '
        'chkDownload
        '
        Me.chkDownload.AutoSize = True
        Me.chkDownload.Checked = True
        Me.chkDownload.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDownload.Location = New System.Drawing.Point(427, 79)
        Me.chkDownload.Name = "chkDownload"
        Me.chkDownload.Size = New System.Drawing.Size(15, 14)
        Me.chkDownload.TabIndex = 21
        Me.chkDownload.UseVisualStyleBackColor = True
        '
        'chkFavorite
        '
        Me.chkFavorite.AutoSize = True
        Me.chkFavorite.Checked = True
        Me.chkFavorite.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFavorite.Location = New System.Drawing.Point(427, 61)
        Me.chkFavorite.Name = "chkFavorite"
        Me.chkFavorite.Size = New System.Drawing.Size(15, 14)
        Me.chkFavorite.TabIndex = 20
        Me.chkFavorite.UseVisualStyleBackColor = True
        '
        'chkDesktop
        '
        Me.chkDesktop.AutoSize = True
        Me.chkDesktop.Checked = True
        Me.chkDesktop.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDesktop.Location = New System.Drawing.Point(427, 42)
        Me.chkDesktop.Name = "chkDesktop"
        Me.chkDesktop.Size = New System.Drawing.Size(15, 14)
        Me.chkDesktop.TabIndex = 19
        Me.chkDesktop.UseVisualStyleBackColor = True
        '
        'chkMyDocuments
        '
        Me.chkMyDocuments.AutoSize = True
        Me.chkMyDocuments.Checked = True
        Me.chkMyDocuments.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMyDocuments.Location = New System.Drawing.Point(427, 24)
        Me.chkMyDocuments.Name = "chkMyDocuments"
        Me.chkMyDocuments.Size = New System.Drawing.Size(15, 14)
        Me.chkMyDocuments.TabIndex = 18
        Me.chkMyDocuments.UseVisualStyleBackColor = True
        '
        'txtNewMyVideos
        '
        Me.txtNewMyVideos.AcceptsReturn = True
        Me.txtNewMyVideos.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtNewMyVideos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNewMyVideos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewMyVideos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewMyVideos.Location = New System.Drawing.Point(106, 172)
        Me.txtNewMyVideos.MaxLength = 0
        Me.txtNewMyVideos.Name = "txtNewMyVideos"
        Me.txtNewMyVideos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewMyVideos.Size = New System.Drawing.Size(315, 13)
        Me.txtNewMyVideos.TabIndex = 17
        Me.txtNewMyVideos.Tag = "8"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(40, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "My Videos:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNewMyMusic
        '
        Me.txtNewMyMusic.AcceptsReturn = True
        Me.txtNewMyMusic.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtNewMyMusic.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNewMyMusic.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewMyMusic.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewMyMusic.Location = New System.Drawing.Point(106, 153)
        Me.txtNewMyMusic.MaxLength = 0
        Me.txtNewMyMusic.Name = "txtNewMyMusic"
        Me.txtNewMyMusic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewMyMusic.Size = New System.Drawing.Size(315, 13)
        Me.txtNewMyMusic.TabIndex = 15
        Me.txtNewMyMusic.Tag = "7"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(40, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "My Music:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNewMyPictures
        '
        Me.txtNewMyPictures.AcceptsReturn = True
        Me.txtNewMyPictures.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtNewMyPictures.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNewMyPictures.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewMyPictures.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewMyPictures.Location = New System.Drawing.Point(106, 134)
        Me.txtNewMyPictures.MaxLength = 0
        Me.txtNewMyPictures.Name = "txtNewMyPictures"
        Me.txtNewMyPictures.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewMyPictures.Size = New System.Drawing.Size(315, 13)
        Me.txtNewMyPictures.TabIndex = 13
        Me.txtNewMyPictures.Tag = "6"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(10, 134)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(94, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "My Pictures:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNewSendTo
        '
        Me.txtNewSendTo.AcceptsReturn = True
        Me.txtNewSendTo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtNewSendTo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNewSendTo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewSendTo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewSendTo.Location = New System.Drawing.Point(106, 115)
        Me.txtNewSendTo.MaxLength = 0
        Me.txtNewSendTo.Name = "txtNewSendTo"
        Me.txtNewSendTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewSendTo.Size = New System.Drawing.Size(315, 13)
        Me.txtNewSendTo.TabIndex = 11
        Me.txtNewSendTo.Tag = "5"
        '
        'txtNewRecent
        '
        Me.txtNewRecent.AcceptsReturn = True
        Me.txtNewRecent.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtNewRecent.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNewRecent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewRecent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewRecent.Location = New System.Drawing.Point(106, 97)
        Me.txtNewRecent.MaxLength = 0
        Me.txtNewRecent.Name = "txtNewRecent"
        Me.txtNewRecent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewRecent.Size = New System.Drawing.Size(315, 13)
        Me.txtNewRecent.TabIndex = 9
        Me.txtNewRecent.Tag = "4"
        '
        'txtNewDownloads
        '
        Me.txtNewDownloads.AcceptsReturn = True
        Me.txtNewDownloads.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtNewDownloads.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNewDownloads.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewDownloads.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewDownloads.Location = New System.Drawing.Point(106, 79)
        Me.txtNewDownloads.MaxLength = 0
        Me.txtNewDownloads.Name = "txtNewDownloads"
        Me.txtNewDownloads.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewDownloads.Size = New System.Drawing.Size(315, 13)
        Me.txtNewDownloads.TabIndex = 7
        Me.txtNewDownloads.Tag = "3"
        '
        'txtNewFavorites
        '
        Me.txtNewFavorites.AcceptsReturn = True
        Me.txtNewFavorites.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtNewFavorites.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNewFavorites.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewFavorites.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewFavorites.Location = New System.Drawing.Point(106, 61)
        Me.txtNewFavorites.MaxLength = 0
        Me.txtNewFavorites.Name = "txtNewFavorites"
        Me.txtNewFavorites.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewFavorites.Size = New System.Drawing.Size(315, 13)
        Me.txtNewFavorites.TabIndex = 5
        Me.txtNewFavorites.Tag = "2"
        '
        'txtNewDesktop
        '
        Me.txtNewDesktop.AcceptsReturn = True
        Me.txtNewDesktop.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtNewDesktop.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNewDesktop.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewDesktop.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewDesktop.Location = New System.Drawing.Point(106, 42)
        Me.txtNewDesktop.MaxLength = 0
        Me.txtNewDesktop.Name = "txtNewDesktop"
        Me.txtNewDesktop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewDesktop.Size = New System.Drawing.Size(315, 13)
        Me.txtNewDesktop.TabIndex = 3
        Me.txtNewDesktop.Tag = "1"
        '
        'txtNewMyDocuments
        '
        Me.txtNewMyDocuments.AcceptsReturn = True
        Me.txtNewMyDocuments.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtNewMyDocuments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNewMyDocuments.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewMyDocuments.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewMyDocuments.Location = New System.Drawing.Point(106, 24)
        Me.txtNewMyDocuments.MaxLength = 0
        Me.txtNewMyDocuments.Name = "txtNewMyDocuments"
        Me.txtNewMyDocuments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewMyDocuments.Size = New System.Drawing.Size(315, 13)
        Me.txtNewMyDocuments.TabIndex = 1
        Me.txtNewMyDocuments.Tag = "0"
        '
        '_Label1_11
        '
        Me._Label1_11.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_11.Location = New System.Drawing.Point(40, 115)
        Me._Label1_11.Name = "_Label1_11"
        Me._Label1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_11.Size = New System.Drawing.Size(64, 13)
        Me._Label1_11.TabIndex = 10
        Me._Label1_11.Text = "SendTo:"
        Me._Label1_11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_10
        '
        Me._Label1_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_10.Location = New System.Drawing.Point(40, 97)
        Me._Label1_10.Name = "_Label1_10"
        Me._Label1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_10.Size = New System.Drawing.Size(64, 13)
        Me._Label1_10.TabIndex = 8
        Me._Label1_10.Text = "Recent:"
        Me._Label1_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_9
        '
        Me._Label1_9.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_9.Location = New System.Drawing.Point(40, 79)
        Me._Label1_9.Name = "_Label1_9"
        Me._Label1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_9.Size = New System.Drawing.Size(64, 13)
        Me._Label1_9.TabIndex = 6
        Me._Label1_9.Text = "Downloads"
        Me._Label1_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_5
        '
        Me._Label1_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_5.Location = New System.Drawing.Point(10, 60)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(94, 13)
        Me._Label1_5.TabIndex = 4
        Me._Label1_5.Text = "Favorites:"
        Me._Label1_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_4
        '
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_4.Location = New System.Drawing.Point(10, 42)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(94, 13)
        Me._Label1_4.TabIndex = 2
        Me._Label1_4.Text = "Desktop:"
        Me._Label1_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_3
        '
        Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_3.Location = New System.Drawing.Point(10, 24)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(94, 13)
        Me._Label1_3.TabIndex = 0
        Me._Label1_3.Text = "My Documents:"
        Me._Label1_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdModifyLocation
        '
        Me.cmdModifyLocation.BackColor = System.Drawing.SystemColors.Control
        Me.cmdModifyLocation.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdModifyLocation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdModifyLocation.Location = New System.Drawing.Point(344, 337)
        Me.cmdModifyLocation.Name = "cmdModifyLocation"
        Me.cmdModifyLocation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdModifyLocation.Size = New System.Drawing.Size(106, 22)
        Me.cmdModifyLocation.TabIndex = 7
        Me.cmdModifyLocation.Text = "Modify Location"
        Me.cmdModifyLocation.UseVisualStyleBackColor = False
        '
        'cmdApply
        '
        Me.cmdApply.BackColor = System.Drawing.SystemColors.Control
        Me.cmdApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdApply.Enabled = False
        Me.cmdApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApply.Location = New System.Drawing.Point(747, 336)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApply.Size = New System.Drawing.Size(143, 24)
        Me.cmdApply.TabIndex = 12
        Me.cmdApply.Text = "Apply Changes"
        Me.cmdApply.UseVisualStyleBackColor = False
        '
        'cmdDefault
        '
        Me.cmdDefault.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDefault.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDefault.Location = New System.Drawing.Point(223, 337)
        Me.cmdDefault.Name = "cmdDefault"
        Me.cmdDefault.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDefault.Size = New System.Drawing.Size(106, 22)
        Me.cmdDefault.TabIndex = 8
        Me.cmdDefault.Text = "Reset to Default"
        Me.cmdDefault.UseVisualStyleBackColor = False
        '
        'OptionCopy
        '
        Me.OptionCopy.Appearance = System.Windows.Forms.Appearance.Button
        Me.OptionCopy.BackColor = System.Drawing.SystemColors.Control
        Me.OptionCopy.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionCopy.Location = New System.Drawing.Point(1046, 143)
        Me.OptionCopy.Name = "OptionCopy"
        Me.OptionCopy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionCopy.Size = New System.Drawing.Size(90, 23)
        Me.OptionCopy.TabIndex = 68
        Me.OptionCopy.TabStop = True
        Me.OptionCopy.Text = "Copy Data"
        Me.OptionCopy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptionCopy.UseVisualStyleBackColor = False
        Me.OptionCopy.Visible = False
        '
        'OptionMove
        '
        Me.OptionMove.Appearance = System.Windows.Forms.Appearance.Button
        Me.OptionMove.BackColor = System.Drawing.SystemColors.Control
        Me.OptionMove.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionMove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionMove.Location = New System.Drawing.Point(1151, 143)
        Me.OptionMove.Name = "OptionMove"
        Me.OptionMove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionMove.Size = New System.Drawing.Size(90, 23)
        Me.OptionMove.TabIndex = 67
        Me.OptionMove.TabStop = True
        Me.OptionMove.Text = "Move Data"
        Me.OptionMove.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptionMove.UseVisualStyleBackColor = False
        Me.OptionMove.Visible = False
        '
        'OptionDont
        '
        Me.OptionDont.Appearance = System.Windows.Forms.Appearance.Button
        Me.OptionDont.BackColor = System.Drawing.SystemColors.Control
        Me.OptionDont.Checked = True
        Me.OptionDont.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionDont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionDont.Location = New System.Drawing.Point(1247, 143)
        Me.OptionDont.Name = "OptionDont"
        Me.OptionDont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionDont.Size = New System.Drawing.Size(90, 23)
        Me.OptionDont.TabIndex = 66
        Me.OptionDont.TabStop = True
        Me.OptionDont.Text = "Don't Touch"
        Me.OptionDont.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptionDont.UseVisualStyleBackColor = False
        Me.OptionDont.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(1033, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 69
        Me.Label7.Text = "User to Change"
        Me.Label7.Visible = False
        '
        'cboUser
        '
        Me.cboUser.FormattingEnabled = True
        Me.cboUser.Location = New System.Drawing.Point(1120, 106)
        Me.cboUser.Name = "cboUser"
        Me.cboUser.Size = New System.Drawing.Size(175, 21)
        Me.cboUser.Sorted = True
        Me.cboUser.TabIndex = 70
        Me.cboUser.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(39, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "User Name"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(105, 19)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(192, 20)
        Me.txtUserName.TabIndex = 1
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(105, 45)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(300, 20)
        Me.txtUserID.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(56, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "User ID"
        '
        'cmdBackupOriginal
        '
        Me.cmdBackupOriginal.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBackupOriginal.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBackupOriginal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBackupOriginal.Location = New System.Drawing.Point(1046, 193)
        Me.cmdBackupOriginal.Name = "cmdBackupOriginal"
        Me.cmdBackupOriginal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBackupOriginal.Size = New System.Drawing.Size(106, 22)
        Me.cmdBackupOriginal.TabIndex = 75
        Me.cmdBackupOriginal.Text = "Backup Original"
        Me.cmdBackupOriginal.UseVisualStyleBackColor = False
        Me.cmdBackupOriginal.Visible = False
        '
        'chkDontMove
        '
        Me.chkDontMove.AutoSize = True
        Me.chkDontMove.Location = New System.Drawing.Point(623, 341)
        Me.chkDontMove.Name = "chkDontMove"
        Me.chkDontMove.Size = New System.Drawing.Size(105, 17)
        Me.chkDontMove.TabIndex = 11
        Me.chkDontMove.Text = "Don't Move Files"
        Me.chkDontMove.UseVisualStyleBackColor = True
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Location = New System.Drawing.Point(303, 22)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(64, 13)
        Me.lblUserName.TabIndex = 2
        Me.lblUserName.Text = "                   "
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(443, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(423, 56)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'cmdGetLatestVersion
        '
        Me.cmdGetLatestVersion.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetLatestVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetLatestVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetLatestVersion.Location = New System.Drawing.Point(45, 337)
        Me.cmdGetLatestVersion.Name = "cmdGetLatestVersion"
        Me.cmdGetLatestVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetLatestVersion.Size = New System.Drawing.Size(114, 22)
        Me.cmdGetLatestVersion.TabIndex = 76
        Me.cmdGetLatestVersion.Text = "Get Latest Version"
        Me.cmdGetLatestVersion.UseVisualStyleBackColor = False
        '
        'lblDownloadStatus
        '
        Me.lblDownloadStatus.AutoSize = True
        Me.lblDownloadStatus.Location = New System.Drawing.Point(46, 358)
        Me.lblDownloadStatus.Name = "lblDownloadStatus"
        Me.lblDownloadStatus.Size = New System.Drawing.Size(82, 13)
        Me.lblDownloadStatus.TabIndex = 77
        Me.lblDownloadStatus.Text = "                         "
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.cmdDesktopIcons, Me.cmdDeleteTeamsStartup, Me.cmdClearTeamCache, Me.cmdMakeOfficeIcons, Me.cmdRegional, Me.cmdExplorer, Me.btnUpdate})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip1.Size = New System.Drawing.Size(940, 25)
        Me.ToolStrip1.TabIndex = 78
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(37, 22)
        Me.ToolStripLabel1.Text = "Tools:"
        '
        'cmdDesktopIcons
        '
        Me.cmdDesktopIcons.Image = My.Resources.Resources.Desktop
        Me.cmdDesktopIcons.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDesktopIcons.Name = "cmdDesktopIcons"
        Me.cmdDesktopIcons.Size = New System.Drawing.Size(101, 22)
        Me.cmdDesktopIcons.Text = "Desktop Icons"
        '
        'cmdDeleteTeamsStartup
        '
        Me.cmdDeleteTeamsStartup.Image = My.Resources.Resources.No_Microsoft_Teams
        Me.cmdDeleteTeamsStartup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDeleteTeamsStartup.Name = "cmdDeleteTeamsStartup"
        Me.cmdDeleteTeamsStartup.Size = New System.Drawing.Size(137, 22)
        Me.cmdDeleteTeamsStartup.Text = "Delete Teams Startup"
        '
        'cmdClearTeamCache
        '
        Me.cmdClearTeamCache.Image = My.Resources.Resources.No_Microsoft_Teams
        Me.cmdClearTeamCache.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClearTeamCache.Name = "cmdClearTeamCache"
        Me.cmdClearTeamCache.Size = New System.Drawing.Size(96, 22)
        Me.cmdClearTeamCache.Text = "Teams Cache"
        Me.cmdClearTeamCache.ToolTipText = "Clear Teams Cache"
        '
        'cmdMakeOfficeIcons
        '
        Me.cmdMakeOfficeIcons.Image = My.Resources.Resources.Office
        Me.cmdMakeOfficeIcons.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMakeOfficeIcons.Name = "cmdMakeOfficeIcons"
        Me.cmdMakeOfficeIcons.Size = New System.Drawing.Size(122, 22)
        Me.cmdMakeOfficeIcons.Text = "Make Office Icons"
        '
        'cmdRegional
        '
        Me.cmdRegional.Image = My.Resources.Resources.RegionalSettings
        Me.cmdRegional.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRegional.Name = "cmdRegional"
        Me.cmdRegional.Size = New System.Drawing.Size(118, 22)
        Me.cmdRegional.Text = "Regional Settings"
        '
        'cmdExplorer
        '
        Me.cmdExplorer.Image = My.Resources.Resources.OPENFOLD
        Me.cmdExplorer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdExplorer.Name = "cmdExplorer"
        Me.cmdExplorer.Size = New System.Drawing.Size(97, 22)
        Me.cmdExplorer.Text = "Explorer Start"
        Me.cmdExplorer.ToolTipText = "Set Where Windows Explorer Starts"
        '
        'btnUpdate
        '
        Me.btnUpdate.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUpdate.Image = My.Resources.Resources.Download2
        Me.btnUpdate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(23, 22)
        Me.btnUpdate.Text = "Download Latest Version"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBoxDownload)
        Me.GroupBox1.Controls.Add(Me.txtUserName)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtUserID)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.lblUserName)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(914, 84)
        Me.GroupBox1.TabIndex = 79
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "User Info"
        '
        'GroupBoxDownload
        '
        Me.GroupBoxDownload.Controls.Add(Me.lblStatus)
        Me.GroupBoxDownload.Controls.Add(Me.ProgressBar1)
        Me.GroupBoxDownload.Location = New System.Drawing.Point(810, 3)
        Me.GroupBoxDownload.Name = "GroupBoxDownload"
        Me.GroupBoxDownload.Size = New System.Drawing.Size(104, 32)
        Me.GroupBoxDownload.TabIndex = 80
        Me.GroupBoxDownload.TabStop = False
        Me.GroupBoxDownload.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(6, 19)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(27, 13)
        Me.lblStatus.TabIndex = 11
        Me.lblStatus.Text = "N/A"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(2, 4)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(99, 12)
        Me.ProgressBar1.TabIndex = 10
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(940, 372)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.lblDownloadStatus)
        Me.Controls.Add(Me.cmdGetLatestVersion)
        Me.Controls.Add(Me.chkDontMove)
        Me.Controls.Add(Me.cmdBackupOriginal)
        Me.Controls.Add(Me.cboUser)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.OptionCopy)
        Me.Controls.Add(Me.OptionMove)
        Me.Controls.Add(Me.OptionDont)
        Me.Controls.Add(Me.cmdDefault)
        Me.Controls.Add(Me.cmdModifyLocation)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdApply)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Move User Folders"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxDownload.ResumeLayout(False)
        Me.GroupBoxDownload.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents txtSendTo As System.Windows.Forms.TextBox
    Public WithEvents txtRecent As System.Windows.Forms.TextBox
    Public WithEvents txtDownloads As System.Windows.Forms.TextBox
    Public WithEvents txtMyDocuments As System.Windows.Forms.TextBox
    Public WithEvents txtDesktop As System.Windows.Forms.TextBox
    Public WithEvents txtFavorites As System.Windows.Forms.TextBox
    Public WithEvents _Label1_8 As System.Windows.Forms.Label
    Public WithEvents _Label1_7 As System.Windows.Forms.Label
    Public WithEvents _Label1_6 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents txtNewSendTo As System.Windows.Forms.TextBox
    Public WithEvents txtNewRecent As System.Windows.Forms.TextBox
    Public WithEvents txtNewDownloads As System.Windows.Forms.TextBox
    Public WithEvents txtNewFavorites As System.Windows.Forms.TextBox
    Public WithEvents txtNewDesktop As System.Windows.Forms.TextBox
    Public WithEvents txtNewMyDocuments As System.Windows.Forms.TextBox
    Public WithEvents _Label1_11 As System.Windows.Forms.Label
    Public WithEvents _Label1_10 As System.Windows.Forms.Label
    Public WithEvents _Label1_9 As System.Windows.Forms.Label
    Public WithEvents _Label1_5 As System.Windows.Forms.Label
    Public WithEvents _Label1_4 As System.Windows.Forms.Label
    Public WithEvents _Label1_3 As System.Windows.Forms.Label
    Public WithEvents cmdModifyLocation As System.Windows.Forms.Button
    Public WithEvents cmdApply As System.Windows.Forms.Button
    Public WithEvents cmdDefault As System.Windows.Forms.Button
    Public WithEvents OptionCopy As System.Windows.Forms.RadioButton
    Public WithEvents OptionMove As System.Windows.Forms.RadioButton
    Public WithEvents OptionDont As System.Windows.Forms.RadioButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Public WithEvents txtMyVideos As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtMyMusic As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtMyPictures As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtNewMyVideos As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtNewMyMusic As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtNewMyPictures As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboUser As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents cmdBackupOriginal As System.Windows.Forms.Button
    Friend WithEvents chkDontMove As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As Button
    Friend WithEvents lblUserName As Label
    Friend WithEvents Label10 As Label
    Public WithEvents cmdGetLatestVersion As Button
    Friend WithEvents lblDownloadStatus As Label
    Friend WithEvents chkMyVideos As CheckBox
    Friend WithEvents chkMyMusic As CheckBox
    Friend WithEvents chkMyPictures As CheckBox
    Friend WithEvents chkSendTo As CheckBox
    Friend WithEvents chkRecent As CheckBox
    Friend WithEvents chkDownload As CheckBox
    Friend WithEvents chkFavorite As CheckBox
    Friend WithEvents chkDesktop As CheckBox
    Friend WithEvents chkMyDocuments As CheckBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents cmdDesktopIcons As ToolStripButton
    Friend WithEvents cmdDeleteTeamsStartup As ToolStripButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents cmdMakeOfficeIcons As ToolStripButton
    Friend WithEvents cmdRegional As ToolStripButton
    Friend WithEvents cmdExplorer As ToolStripButton
    Friend WithEvents cmdClearTeamCache As ToolStripButton
    Friend WithEvents btnUpdate As ToolStripButton
    Friend WithEvents GroupBoxDownload As GroupBox
    Friend WithEvents lblStatus As Label
    Friend WithEvents ProgressBar1 As ProgressBar
End Class
