<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormStartStopMonitor
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormStartStopMonitor))
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ExitToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolbarMonitor = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolbarDati = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolbarBeep = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.minimizeAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.statusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.toolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip.SuspendLayout()
        Me.statusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TileHorizontalToolStripMenuItem
        '
        Me.TileHorizontalToolStripMenuItem.Image = My.Resources.Resources.window_split_ver1
        Me.TileHorizontalToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.TileHorizontalToolStripMenuItem.Text = "Tile &Horizontal"
        '
        'ToolStrip
        '
        Me.ToolStrip.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripButton, Me.ToolStripSeparator2, Me.WindowsMenu})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip.Size = New System.Drawing.Size(808, 37)
        Me.ToolStrip.TabIndex = 36
        Me.ToolStrip.Text = "ToolStrip"
        '
        'ExitToolStripButton
        '
        Me.ExitToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExitToolStripButton.Image = My.Resources.Resources._exit1
        Me.ExitToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.ExitToolStripButton.Name = "ExitToolStripButton"
        Me.ExitToolStripButton.Size = New System.Drawing.Size(34, 34)
        Me.ExitToolStripButton.Text = "EXIT"
        Me.ExitToolStripButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ExitToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 37)
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolbarMonitor, Me.toolbarDati, Me.toolbarBeep, Me.toolStripSeparator1, Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.minimizeAllToolStripMenuItem, Me.CloseAllToolStripMenuItem})
        Me.WindowsMenu.Image = My.Resources.Resources.window_view
        Me.WindowsMenu.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(44, 37)
        Me.WindowsMenu.Text = "Windows"
        Me.WindowsMenu.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.WindowsMenu.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'toolbarMonitor
        '
        Me.toolbarMonitor.CheckOnClick = True
        Me.toolbarMonitor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolbarMonitor.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolbarMonitor.Name = "toolbarMonitor"
        Me.toolbarMonitor.Size = New System.Drawing.Size(144, 22)
        Me.toolbarMonitor.Text = "toolbarMonitor"
        '
        'toolbarDati
        '
        Me.toolbarDati.BackColor = System.Drawing.SystemColors.Control
        Me.toolbarDati.Checked = True
        Me.toolbarDati.CheckOnClick = True
        Me.toolbarDati.CheckState = System.Windows.Forms.CheckState.Checked
        Me.toolbarDati.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolbarDati.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolbarDati.Name = "toolbarDati"
        Me.toolbarDati.Size = New System.Drawing.Size(144, 22)
        Me.toolbarDati.Text = "toolbarDati"
        '
        'toolbarBeep
        '
        Me.toolbarBeep.BackColor = System.Drawing.SystemColors.Control
        Me.toolbarBeep.Checked = True
        Me.toolbarBeep.CheckOnClick = True
        Me.toolbarBeep.CheckState = System.Windows.Forms.CheckState.Checked
        Me.toolbarBeep.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolbarBeep.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolbarBeep.Name = "toolbarBeep"
        Me.toolbarBeep.Size = New System.Drawing.Size(144, 22)
        Me.toolbarBeep.Text = "toolbarBeep"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(141, 6)
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Image = My.Resources.Resources.windows1
        Me.CascadeToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        '
        'TileVerticalToolStripMenuItem
        '
        Me.TileVerticalToolStripMenuItem.Image = My.Resources.Resources.window_split_hor1
        Me.TileVerticalToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.TileVerticalToolStripMenuItem.Text = "Tile &Vertical"
        '
        'minimizeAllToolStripMenuItem
        '
        Me.minimizeAllToolStripMenuItem.Image = My.Resources.Resources.navigate_minus
        Me.minimizeAllToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.minimizeAllToolStripMenuItem.Name = "minimizeAllToolStripMenuItem"
        Me.minimizeAllToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.minimizeAllToolStripMenuItem.Text = "Minimize All"
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.CloseAllToolStripMenuItem.Text = "C&lose All"
        Me.CloseAllToolStripMenuItem.Visible = False
        '
        'toolStripStatusLabel1
        '
        Me.toolStripStatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolStripStatusLabel1.Name = "toolStripStatusLabel1"
        Me.toolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        Me.toolStripStatusLabel1.Text = "toolStripStatusLabel1"
        Me.toolStripStatusLabel1.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'timer1
        '
        Me.timer1.Interval = 2000
        '
        'statusStrip1
        '
        Me.statusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripStatusLabel1, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel4, Me.toolStripStatusLabel2, Me.ToolStripStatusLabel6})
        Me.statusStrip1.Location = New System.Drawing.Point(0, 380)
        Me.statusStrip1.Name = "statusStrip1"
        Me.statusStrip1.Size = New System.Drawing.Size(808, 22)
        Me.statusStrip1.TabIndex = 38
        Me.statusStrip1.Text = "statusStrip1"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel3.Text = "ToolStripStatusLabel3"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel5.Text = "ToolStripStatusLabel5"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel4.Text = "ToolStripStatusLabel4"
        '
        'toolStripStatusLabel2
        '
        Me.toolStripStatusLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolStripStatusLabel2.Name = "toolStripStatusLabel2"
        Me.toolStripStatusLabel2.Size = New System.Drawing.Size(107, 17)
        Me.toolStripStatusLabel2.Text = "toolStripStatusLabel2"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel6.Text = "ToolStripStatusLabel6"
        '
        'FormStartStopMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(808, 402)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.statusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "FormStartStopMonitor"
        Me.Text = "FormStartStopMonitor"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.statusStrip1.ResumeLayout(False)
        Me.statusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TileHorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ExitToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileVerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents minimizeAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents statusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

    Public WithEvents toolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel

    Friend WithEvents toolbarBeep As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolbarMonitor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolbarDati As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel

End Class
