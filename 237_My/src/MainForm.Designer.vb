<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial NotInheritable Class MainForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebsiteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServerList = New System.Windows.Forms.ListView()
        Me.FirstColumn = New System.Windows.Forms.ColumnHeader()
        Me.SecondColumn = New System.Windows.Forms.ColumnHeader()
        Me.ThirdColumn = New System.Windows.Forms.ColumnHeader()
        Me.FourthColumn = New System.Windows.Forms.ColumnHeader()
        Me.FifthColumn = New System.Windows.Forms.ColumnHeader()
        Me.SixthColumn = New System.Windows.Forms.ColumnHeader()
        Me.ToolBar = New System.Windows.Forms.ToolStrip()
        Me.ToolLabel = New System.Windows.Forms.ToolStripLabel()
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.StopButton = New System.Windows.Forms.ToolStripButton()
        Me.RestartButton = New System.Windows.Forms.ToolStripButton()
        Me.SuspendButton = New System.Windows.Forms.ToolStripButton()
        Me.StartButton = New System.Windows.Forms.ToolStripButton()
        Me.WebHelpButton = New System.Windows.Forms.ToolStripButton()
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.RefreshButton = New System.Windows.Forms.ToolStripButton()
        Me.HeaderPanel = New System.Windows.Forms.Panel()
        Me.ToolPanel = New System.Windows.Forms.Panel()
        Me.ContentPanel = New System.Windows.Forms.Panel()
        Me.StatusBar.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.ToolBar.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.ToolPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'IconList
        '
        Me.IconList.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.IconList.ImageSize = New System.Drawing.Size(16, 16)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        '
        'TrayIcon
        '
        Me.TrayIcon.Icon = CType(resources.GetObject("TrayIcon.Icon"), System.Drawing.Icon)
        Me.TrayIcon.Text = "SolneZa Service Browser"
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel})
        Me.StatusBar.Location = New System.Drawing.Point(0, 478)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(638, 22)
        Me.StatusBar.TabIndex = 9
        Me.StatusBar.Text = "StatusBar"
        '
        'StatusLabel
        '
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(39, 17)
        Me.StatusLabel.Text = "Ready"
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.HelpMenu})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(638, 24)
        Me.MainMenu.TabIndex = 10
        Me.MainMenu.Text = "MainMenu"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitMenuItem})
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(37, 20)
        Me.FileMenu.Text = "File"
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "ExitMenuItem"
        Me.ExitMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitMenuItem.Text = "Close"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WebsiteMenuItem, Me.AboutMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenu.Text = "Help"
        '
        'WebsiteMenuItem
        '
        Me.WebsiteMenuItem.Name = "WebsiteMenuItem"
        Me.WebsiteMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.WebsiteMenuItem.Text = "Help"
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutMenuItem.Text = "About"
        '
        'ServerList
        '
        Me.ServerList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.FirstColumn, Me.SecondColumn, Me.ThirdColumn, Me.FourthColumn, Me.FifthColumn, Me.SixthColumn})
        Me.ServerList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ServerList.FullRowSelect = True
        Me.ServerList.HideSelection = False
        Me.ServerList.LargeImageList = Me.IconList
        Me.ServerList.Location = New System.Drawing.Point(0, 0)
        Me.ServerList.MultiSelect = False
        Me.ServerList.Name = "ServerList"
        Me.ServerList.Size = New System.Drawing.Size(638, 429)
        Me.ServerList.SmallImageList = Me.IconList
        Me.ServerList.StateImageList = Me.IconList
        Me.ServerList.TabIndex = 32
        Me.ServerList.UseCompatibleStateImageBehavior = False
        Me.ServerList.View = System.Windows.Forms.View.Details
        '
        'FirstColumn
        '
        Me.FirstColumn.Text = "ID"
        Me.FirstColumn.Width = 75
        '
        'SecondColumn
        '
        Me.SecondColumn.Text = "PID"
        Me.SecondColumn.Width = 100
        '
        'ThirdColumn
        '
        Me.ThirdColumn.Text = "User"
        Me.ThirdColumn.Width = 150
        '
        'FourthColumn
        '
        Me.FourthColumn.Text = "Start Time"
        Me.FourthColumn.Width = 150
        '
        'FifthColumn
        '
        Me.FifthColumn.Text = "CPU Time"
        Me.FifthColumn.Width = 75
        '
        'SixthColumn
        '
        Me.SixthColumn.Text = "Memory"
        Me.SixthColumn.Width = 75
        '
        'ToolBar
        '
        Me.ToolBar.CanOverflow = False
        Me.ToolBar.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolLabel, Me.FirstSeparator, Me.StopButton, Me.RestartButton, Me.SuspendButton, Me.StartButton, Me.WebHelpButton, Me.SecondSeparator, Me.RefreshButton})
        Me.ToolBar.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolBar.Size = New System.Drawing.Size(638, 25)
        Me.ToolBar.TabIndex = 33
        Me.ToolBar.Text = "ToolBar"
        '
        'ToolLabel
        '
        Me.ToolLabel.Name = "ToolLabel"
        Me.ToolLabel.Size = New System.Drawing.Size(90, 22)
        Me.ToolLabel.Text = "Process Name"
        '
        'FirstSeparator
        '
        Me.FirstSeparator.Name = "FirstSeparator"
        Me.FirstSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'StopButton
        '
        Me.StopButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StopButton.Image = CType(resources.GetObject("StopButton.Image"), System.Drawing.Image)
        Me.StopButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StopButton.Name = "StopButton"
        Me.StopButton.Size = New System.Drawing.Size(23, 22)
        Me.StopButton.ToolTipText = "Start"
        '
        'RestartButton
        '
        Me.RestartButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RestartButton.Image = CType(resources.GetObject("RestartButton.Image"), System.Drawing.Image)
        Me.RestartButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RestartButton.Name = "RestartButton"
        Me.RestartButton.Size = New System.Drawing.Size(23, 22)
        Me.RestartButton.ToolTipText = "Restart"
        '
        'SuspendButton
        '
        Me.SuspendButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SuspendButton.Image = CType(resources.GetObject("SuspendButton.Image"), System.Drawing.Image)
        Me.SuspendButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SuspendButton.Name = "SuspendButton"
        Me.SuspendButton.Size = New System.Drawing.Size(23, 22)
        Me.SuspendButton.ToolTipText = "Stop"
        '
        'StartButton
        '
        Me.StartButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StartButton.Image = CType(resources.GetObject("StartButton.Image"), System.Drawing.Image)
        Me.StartButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Size = New System.Drawing.Size(23, 22)
        Me.StartButton.ToolTipText = "Manage Config"
        '
        'WebHelpButton
        '
        Me.WebHelpButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.WebHelpButton.Image = CType(resources.GetObject("WebHelpButton.Image"), System.Drawing.Image)
        Me.WebHelpButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.WebHelpButton.Name = "WebHelpButton"
        Me.WebHelpButton.Size = New System.Drawing.Size(23, 22)
        Me.WebHelpButton.Text = "Stop All Servers"
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = "SecondSeparator"
        Me.SecondSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'RefreshButton
        '
        Me.RefreshButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RefreshButton.Image = CType(resources.GetObject("RefreshButton.Image"), System.Drawing.Image)
        Me.RefreshButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(23, 22)
        Me.RefreshButton.Text = "Refresh"
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.MainMenu)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(638, 24)
        Me.HeaderPanel.TabIndex = 34
        '
        'ToolPanel
        '
        Me.ToolPanel.Controls.Add(Me.ToolBar)
        Me.ToolPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolPanel.Location = New System.Drawing.Point(0, 24)
        Me.ToolPanel.Name = "ToolPanel"
        Me.ToolPanel.Size = New System.Drawing.Size(638, 25)
        Me.ToolPanel.TabIndex = 35
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.ServerList)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(0, 49)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(638, 429)
        Me.ContentPanel.TabIndex = 36
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(638, 500)
        Me.Controls.Add(Me.ContentPanel)
        Me.Controls.Add(Me.ToolPanel)
        Me.Controls.Add(Me.HeaderPanel)
        Me.Controls.Add(Me.StatusBar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm"
        Me.Text = "SolneZa Service Browser"
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ToolBar.ResumeLayout(False)
        Me.ToolBar.PerformLayout()
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        Me.ToolPanel.ResumeLayout(False)
        Me.ToolPanel.PerformLayout()
        Me.ContentPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents IconList As ImageList
    Friend WithEvents TrayIcon As NotifyIcon

    Friend WithEvents StatusBar As StatusStrip
    Friend WithEvents StatusLabel As ToolStripStatusLabel
    Friend WithEvents MainMenu As MenuStrip
    Friend WithEvents FileMenu As ToolStripMenuItem
    Friend WithEvents ExitMenuItem As ToolStripMenuItem
    Friend WithEvents HelpMenu As ToolStripMenuItem
    Friend WithEvents AboutMenuItem As ToolStripMenuItem
    Friend WithEvents WebsiteMenuItem As ToolStripMenuItem
    Friend WithEvents ServerList As ListView
    Friend WithEvents FirstColumn As ColumnHeader
    Friend WithEvents SecondColumn As ColumnHeader
    Friend WithEvents ThirdColumn As ColumnHeader
    Friend WithEvents FourthColumn As ColumnHeader
    Friend WithEvents FifthColumn As ColumnHeader
    Friend WithEvents SixthColumn As ColumnHeader
    Friend WithEvents ToolBar As ToolStrip
    Friend WithEvents ToolLabel As ToolStripLabel
    Friend WithEvents FirstSeparator As ToolStripSeparator
    Friend WithEvents StopButton As ToolStripButton
    Friend WithEvents RestartButton As ToolStripButton
    Friend WithEvents SuspendButton As ToolStripButton
    Friend WithEvents StartButton As ToolStripButton
    Friend WithEvents WebHelpButton As ToolStripButton
    Friend WithEvents SecondSeparator As ToolStripSeparator
    Friend WithEvents RefreshButton As ToolStripButton
    Friend WithEvents HeaderPanel As Panel
    Friend WithEvents ToolPanel As Panel
    Friend WithEvents ContentPanel As Panel
End Class
