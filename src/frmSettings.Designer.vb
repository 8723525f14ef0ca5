<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button
        Me.cBitrate1 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cAutostart = New System.Windows.Forms.CheckBox
        Me.lbl_trans = New System.Windows.Forms.Label
        Me.tTrans = New System.Windows.Forms.TrackBar
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.cdi = New System.Windows.Forms.ColorDialog
        Me.Label1 = New System.Windows.Forms.Label
        Me.pColor = New System.Windows.Forms.Panel
        Me.gAppearance = New System.Windows.Forms.GroupBox
        Me.cLanguage = New System.Windows.Forms.ComboBox
        Me.gSystem = New System.Windows.Forms.GroupBox
        CType(Me.tTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gAppearance.SuspendLayout()
        Me.gSystem.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(213, 264)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 35)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cBitrate1
        '
        Me.cBitrate1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cBitrate1.FormattingEnabled = True
        Me.cBitrate1.Location = New System.Drawing.Point(177, 18)
        Me.cBitrate1.Name = "cBitrate1"
        Me.cBitrate1.Size = New System.Drawing.Size(108, 21)
        Me.cBitrate1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Streams Bitrate"
        '
        'cAutostart
        '
        Me.cAutostart.AutoSize = True
        Me.cAutostart.Location = New System.Drawing.Point(9, 45)
        Me.cAutostart.Name = "cAutostart"
        Me.cAutostart.Size = New System.Drawing.Size(117, 17)
        Me.cAutostart.TabIndex = 5
        Me.cAutostart.Text = "Start with Windows"
        Me.cAutostart.UseVisualStyleBackColor = True
        '
        'lbl_trans
        '
        Me.lbl_trans.AutoSize = True
        Me.lbl_trans.Location = New System.Drawing.Point(6, 26)
        Me.lbl_trans.Name = "lbl_trans"
        Me.lbl_trans.Size = New System.Drawing.Size(72, 13)
        Me.lbl_trans.TabIndex = 6
        Me.lbl_trans.Text = "Transparency"
        '
        'tTrans
        '
        Me.tTrans.Location = New System.Drawing.Point(178, 21)
        Me.tTrans.Maximum = 100
        Me.tTrans.Minimum = 30
        Me.tTrans.Name = "tTrans"
        Me.tTrans.Size = New System.Drawing.Size(107, 45)
        Me.tTrans.SmallChange = 5
        Me.tTrans.TabIndex = 7
        Me.tTrans.TickFrequency = 10
        Me.tTrans.Value = 30
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(6, 122)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(61, 13)
        Me.LinkLabel1.TabIndex = 8
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Language?"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Color"
        '
        'pColor
        '
        Me.pColor.BackColor = System.Drawing.Color.SlateBlue
        Me.pColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pColor.Location = New System.Drawing.Point(178, 68)
        Me.pColor.Name = "pColor"
        Me.pColor.Size = New System.Drawing.Size(56, 30)
        Me.pColor.TabIndex = 10
        '
        'gAppearance
        '
        Me.gAppearance.Controls.Add(Me.cLanguage)
        Me.gAppearance.Controls.Add(Me.lbl_trans)
        Me.gAppearance.Controls.Add(Me.pColor)
        Me.gAppearance.Controls.Add(Me.LinkLabel1)
        Me.gAppearance.Controls.Add(Me.tTrans)
        Me.gAppearance.Controls.Add(Me.Label1)
        Me.gAppearance.Location = New System.Drawing.Point(12, 93)
        Me.gAppearance.Name = "gAppearance"
        Me.gAppearance.Size = New System.Drawing.Size(305, 156)
        Me.gAppearance.TabIndex = 11
        Me.gAppearance.TabStop = False
        Me.gAppearance.Text = "Appearance"
        '
        'cLanguage
        '
        Me.cLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cLanguage.FormattingEnabled = True
        Me.cLanguage.Location = New System.Drawing.Point(177, 119)
        Me.cLanguage.Name = "cLanguage"
        Me.cLanguage.Size = New System.Drawing.Size(108, 21)
        Me.cLanguage.TabIndex = 11
        '
        'gSystem
        '
        Me.gSystem.Controls.Add(Me.Label2)
        Me.gSystem.Controls.Add(Me.cBitrate1)
        Me.gSystem.Controls.Add(Me.cAutostart)
        Me.gSystem.Location = New System.Drawing.Point(12, 12)
        Me.gSystem.Name = "gSystem"
        Me.gSystem.Size = New System.Drawing.Size(305, 75)
        Me.gSystem.TabIndex = 13
        Me.gSystem.TabStop = False
        Me.gSystem.Text = "System"
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(329, 306)
        Me.Controls.Add(Me.gSystem)
        Me.Controls.Add(Me.gAppearance)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        CType(Me.tTrans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gAppearance.ResumeLayout(False)
        Me.gAppearance.PerformLayout()
        Me.gSystem.ResumeLayout(False)
        Me.gSystem.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cBitrate1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cAutostart As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_trans As System.Windows.Forms.Label
    Friend WithEvents tTrans As System.Windows.Forms.TrackBar
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents cdi As System.Windows.Forms.ColorDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pColor As System.Windows.Forms.Panel
    Friend WithEvents gAppearance As System.Windows.Forms.GroupBox
    Friend WithEvents gSystem As System.Windows.Forms.GroupBox
    Friend WithEvents cLanguage As System.Windows.Forms.ComboBox

End Class
