<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.tVolume = New System.Windows.Forms.TrackBar()
        Me.LV = New System.Windows.Forms.ListView()
        Me.bName = New System.Windows.Forms.ColumnHeader()
        Me.bRate = New System.Windows.Forms.ColumnHeader()
        Me.bGenre = New System.Windows.Forms.ColumnHeader()
        Me.bCT = New System.Windows.Forms.ColumnHeader()
        Me.bLC = New System.Windows.Forms.ColumnHeader()
        Me.wmp = New AxWMPLib.AxWindowsMediaPlayer()
        Me.cMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBack = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.djTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TopTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.tVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.Location = New System.Drawing.Point(12, 14)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(454, 20)
        Me.txtSearch.TabIndex = 0
        '
        'tVolume
        '
        Me.tVolume.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tVolume.Location = New System.Drawing.Point(478, 8)
        Me.tVolume.Maximum = 100
        Me.tVolume.Name = "tVolume"
        Me.tVolume.Size = New System.Drawing.Size(110, 45)
        Me.tVolume.TabIndex = 1
        Me.tVolume.TickFrequency = 10
        Me.tVolume.Value = 50
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.bName, Me.bRate, Me.bGenre, Me.bCT, Me.bLC})
        Me.LV.FullRowSelect = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(12, 56)
        Me.LV.MultiSelect = False
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(576, 332)
        Me.LV.TabIndex = 2
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'bName
        '
        Me.bName.Text = "Station"
        Me.bName.Width = 300
        '
        'bRate
        '
        Me.bRate.Text = "Rate"
        '
        'bGenre
        '
        Me.bGenre.Text = "Genre"
        Me.bGenre.Width = 150
        '
        'bCT
        '
        Me.bCT.Text = "Now playing"
        Me.bCT.Width = 0
        '
        'bLC
        '
        Me.bLC.Text = "User"
        '
        'wmp
        '
        Me.wmp.Location = New System.Drawing.Point(0, 0)
        Me.wmp.Name = "wmp"
        Me.wmp.Size = New System.Drawing.Size(1, 1)
        Me.wmp.Visible = False
        '
        'cMenu
        '
        Me.cMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSettings, Me.mnuBack, Me.mnuStop, Me.mnuExit})
        Me.cMenu.Name = "cMenu"
        Me.cMenu.Size = New System.Drawing.Size(130, 92)
        '
        'mnuSettings
        '
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Size = New System.Drawing.Size(129, 22)
        Me.mnuSettings.Text = "Settings"
        '
        'mnuBack
        '
        Me.mnuBack.Name = "mnuBack"
        Me.mnuBack.Size = New System.Drawing.Size(129, 22)
        Me.mnuBack.Text = "Back"
        '
        'mnuStop
        '
        Me.mnuStop.Name = "mnuStop"
        Me.mnuStop.Size = New System.Drawing.Size(129, 22)
        Me.mnuStop.Text = "Stop"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(129, 22)
        Me.mnuExit.Text = "Exit"
        '
        'djTimer
        '
        Me.djTimer.Interval = 1000
        '
        'TopTimer
        '
        Me.TopTimer.Enabled = True
        Me.TopTimer.Interval = 200
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.ContextMenuStrip = Me.cMenu
        Me.Controls.Add(Me.wmp)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.tVolume)
        Me.Controls.Add(Me.txtSearch)
        Me.Name = "Form1"
        Me.Text = "ExploRadio"
        CType(Me.tVolume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents tVolume As System.Windows.Forms.TrackBar
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents bName As System.Windows.Forms.ColumnHeader
    Friend WithEvents bRate As System.Windows.Forms.ColumnHeader
    Friend WithEvents bGenre As System.Windows.Forms.ColumnHeader
    Friend WithEvents bCT As System.Windows.Forms.ColumnHeader
    Friend WithEvents bLC As System.Windows.Forms.ColumnHeader
    Friend WithEvents wmp As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents cMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents djTimer As System.Windows.Forms.Timer
    Friend WithEvents TopTimer As System.Windows.Forms.Timer
End Class
