<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWheeler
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWheeler))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.TitleTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lblTimer = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LV = New System.Windows.Forms.ListView()
        Me.tGenre = New System.Windows.Forms.TextBox()
        Me.AdLink = New System.Windows.Forms.LinkLabel()
        Me.oPenTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lblRadio = New System.Windows.Forms.Label()
        Me.pLoader = New System.Windows.Forms.PictureBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.pLoader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(58, 43)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(552, 24)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "ExploRadio"
        '
        'TitleTimer
        '
        Me.TitleTimer.Enabled = True
        Me.TitleTimer.Interval = 500
        '
        'lblTimer
        '
        Me.lblTimer.BackColor = System.Drawing.Color.Transparent
        Me.lblTimer.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer.ForeColor = System.Drawing.Color.White
        Me.lblTimer.Location = New System.Drawing.Point(410, 0)
        Me.lblTimer.Name = "lblTimer"
        Me.lblTimer.Size = New System.Drawing.Size(214, 62)
        Me.lblTimer.TabIndex = 5
        Me.lblTimer.Text = "00:00:00"
        Me.lblTimer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel1.Location = New System.Drawing.Point(41, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(10, 70)
        Me.Panel1.TabIndex = 6
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Maroon
        Me.Panel2.BackgroundImage = My.Resources.Resources.volbar
        Me.Panel2.Location = New System.Drawing.Point(-1, -1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(20, 71)
        Me.Panel2.TabIndex = 7
        '
        'LV
        '
        Me.LV.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LV.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(0, 73)
        Me.LV.Margin = New System.Windows.Forms.Padding(10, 5, 3, 3)
        Me.LV.MultiSelect = False
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(566, 241)
        Me.LV.TabIndex = 10
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        Me.LV.Visible = False
        '
        'tGenre
        '
        Me.tGenre.BackColor = System.Drawing.Color.DimGray
        Me.tGenre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tGenre.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tGenre.ForeColor = System.Drawing.Color.White
        Me.tGenre.HideSelection = False
        Me.tGenre.Location = New System.Drawing.Point(137, 3)
        Me.tGenre.Margin = New System.Windows.Forms.Padding(4)
        Me.tGenre.Name = "tGenre"
        Me.tGenre.Size = New System.Drawing.Size(266, 38)
        Me.tGenre.TabIndex = 10
        Me.tGenre.TabStop = False
        Me.tGenre.Visible = False
        '
        'AdLink
        '
        Me.AdLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AdLink.BackColor = System.Drawing.Color.Transparent
        Me.AdLink.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdLink.LinkColor = System.Drawing.Color.Yellow
        Me.AdLink.Location = New System.Drawing.Point(233, 1)
        Me.AdLink.Name = "AdLink"
        Me.AdLink.Size = New System.Drawing.Size(360, 24)
        Me.AdLink.TabIndex = 12
        Me.AdLink.TabStop = True
        Me.AdLink.Text = "Ad"
        Me.AdLink.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'oPenTimer
        '
        Me.oPenTimer.Interval = 5
        '
        'lblRadio
        '
        Me.lblRadio.BackColor = System.Drawing.Color.Transparent
        Me.lblRadio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRadio.Font = New System.Drawing.Font("Verdana", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRadio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblRadio.Location = New System.Drawing.Point(58, 4)
        Me.lblRadio.Name = "lblRadio"
        Me.lblRadio.Size = New System.Drawing.Size(417, 39)
        Me.lblRadio.TabIndex = 13
        Me.lblRadio.Text = "ExploRadio"
        '
        'pLoader
        '
        Me.pLoader.BackColor = System.Drawing.Color.Transparent
        Me.pLoader.Image = CType(resources.GetObject("pLoader.Image"), System.Drawing.Image)
        Me.pLoader.Location = New System.Drawing.Point(204, 4)
        Me.pLoader.Name = "pLoader"
        Me.pLoader.Size = New System.Drawing.Size(23, 20)
        Me.pLoader.TabIndex = 9
        Me.pLoader.TabStop = False
        Me.pLoader.Visible = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.BackgroundImage = My.Resources.Resources.bgdark
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button5.Image = My.Resources.Resources.M
        Me.Button5.Location = New System.Drawing.Point(0, 35)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(38, 32)
        Me.Button5.TabIndex = 11
        Me.Button5.TabStop = False
        Me.Button5.Tag = "0"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.BackgroundImage = My.Resources.Resources.bgdark
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Gold
        Me.Button1.Image = My.Resources.Resources._next
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(38, 32)
        Me.Button1.TabIndex = 2
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = False
        '
        'frmWheeler
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Maroon
        Me.BackgroundImage = My.Resources.Resources.bg1
        Me.ClientSize = New System.Drawing.Size(622, 314)
        Me.Controls.Add(Me.tGenre)
        Me.Controls.Add(Me.lblRadio)
        Me.Controls.Add(Me.pLoader)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblTimer)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.AdLink)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmWheeler"
        Me.Opacity = 0R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmWheeler"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Black
        Me.Panel1.ResumeLayout(False)
        CType(Me.pLoader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents TitleTimer As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblTimer As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pLoader As System.Windows.Forms.PictureBox
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents tGenre As System.Windows.Forms.TextBox
    Friend WithEvents AdLink As System.Windows.Forms.LinkLabel
    Friend WithEvents oPenTimer As System.Windows.Forms.Timer
    Friend WithEvents lblRadio As System.Windows.Forms.Label
End Class
