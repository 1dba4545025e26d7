<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Logger = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IPAddr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MacAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewLoggerInBrowserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SynchroniseLoggerTimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdvancedSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dgContextMenu.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Logger, Me.IPAddr, Me.MacAddress})
        Me.DataGridView1.ContextMenuStrip = Me.dgContextMenu
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 24)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(497, 286)
        Me.DataGridView1.TabIndex = 0
        '
        'Logger
        '
        Me.Logger.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Logger.HeaderText = "Device"
        Me.Logger.Name = "Logger"
        Me.Logger.ReadOnly = True
        Me.Logger.Width = 294
        '
        'IPAddr
        '
        Me.IPAddr.HeaderText = "IP Address"
        Me.IPAddr.Name = "IPAddr"
        Me.IPAddr.ReadOnly = True
        '
        'MacAddress
        '
        Me.MacAddress.HeaderText = "Mac Address"
        Me.MacAddress.Name = "MacAddress"
        Me.MacAddress.ReadOnly = True
        '
        'dgContextMenu
        '
        Me.dgContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewLoggerInBrowserToolStripMenuItem, Me.SynchroniseLoggerTimeToolStripMenuItem})
        Me.dgContextMenu.Name = "dgContextMenu"
        Me.dgContextMenu.Size = New System.Drawing.Size(203, 48)
        '
        'ViewLoggerInBrowserToolStripMenuItem
        '
        Me.ViewLoggerInBrowserToolStripMenuItem.Name = "ViewLoggerInBrowserToolStripMenuItem"
        Me.ViewLoggerInBrowserToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.ViewLoggerInBrowserToolStripMenuItem.Text = "View logger in browser"
        '
        'SynchroniseLoggerTimeToolStripMenuItem
        '
        Me.SynchroniseLoggerTimeToolStripMenuItem.Name = "SynchroniseLoggerTimeToolStripMenuItem"
        Me.SynchroniseLoggerTimeToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.SynchroniseLoggerTimeToolStripMenuItem.Text = "Synchronise logger time"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.RefreshToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(497, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.AdvancedSettingsToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'AdvancedSettingsToolStripMenuItem
        '
        Me.AdvancedSettingsToolStripMenuItem.Name = "AdvancedSettingsToolStripMenuItem"
        Me.AdvancedSettingsToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.AdvancedSettingsToolStripMenuItem.Text = "Advanced Settings"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(497, 310)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Main"
        Me.Text = "Main"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.dgContextMenu.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewLoggerInBrowserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SynchroniseLoggerTimeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Logger As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IPAddr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MacAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdvancedSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
