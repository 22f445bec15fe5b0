<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAmain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAmain))
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.lblMy = New System.Windows.Forms.Label()
        Me.cmd_lanMy = New System.Windows.Forms.ComboBox()
        Me.lblUnknown = New System.Windows.Forms.Label()
        Me.cmb_Lan = New System.Windows.Forms.ComboBox()
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.PanelStatus = New System.Windows.Forms.Panel()
        Me.picPrentView = New System.Windows.Forms.PictureBox()
        Me.lblFindPrecent = New System.Windows.Forms.Label()
        Me.pnPrecent = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.TimerHelp = New System.Windows.Forms.Timer(Me.components)
        Me.TimerClip = New System.Windows.Forms.Timer(Me.components)
        Me.PanelTop.SuspendLayout()
        Me.PanelStatus.SuspendLayout()
        CType(Me.picPrentView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnPrecent.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelTop.Controls.Add(Me.cmb_Lan)
        Me.PanelTop.Controls.Add(Me.lblUnknown)
        Me.PanelTop.Controls.Add(Me.cmd_lanMy)
        Me.PanelTop.Controls.Add(Me.lblMy)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(784, 36)
        Me.PanelTop.TabIndex = 0
        '
        'lblMy
        '
        Me.lblMy.AutoSize = True
        Me.lblMy.Location = New System.Drawing.Point(8, 11)
        Me.lblMy.Name = "lblMy"
        Me.lblMy.Text = "My language"
        '
        'cmd_lanMy
        '
        Me.cmd_lanMy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmd_lanMy.Location = New System.Drawing.Point(100, 7)
        Me.cmd_lanMy.Name = "cmd_lanMy"
        Me.cmd_lanMy.Size = New System.Drawing.Size(130, 21)
        Me.cmd_lanMy.TabIndex = 1
        '
        'lblUnknown
        '
        Me.lblUnknown.AutoSize = True
        Me.lblUnknown.Location = New System.Drawing.Point(250, 11)
        Me.lblUnknown.Name = "lblUnknown"
        Me.lblUnknown.Text = "Unknown language"
        '
        'cmb_Lan
        '
        Me.cmb_Lan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Lan.Location = New System.Drawing.Point(370, 7)
        Me.cmb_Lan.Name = "cmb_Lan"
        Me.cmb_Lan.Size = New System.Drawing.Size(130, 21)
        Me.cmb_Lan.TabIndex = 2
        '
        'MainPanel
        '
        Me.MainPanel.BackColor = System.Drawing.Color.White
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 36)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(784, 501)
        Me.MainPanel.TabIndex = 3
        '
        'PanelStatus
        '
        Me.PanelStatus.Controls.Add(Me.lblFindPrecent)
        Me.PanelStatus.Controls.Add(Me.pnPrecent)
        Me.PanelStatus.Controls.Add(Me.picPrentView)
        Me.PanelStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelStatus.Location = New System.Drawing.Point(0, 537)
        Me.PanelStatus.Name = "PanelStatus"
        Me.PanelStatus.Size = New System.Drawing.Size(784, 24)
        Me.PanelStatus.TabIndex = 4
        '
        'picPrentView
        '
        Me.picPrentView.Dock = System.Windows.Forms.DockStyle.Left
        Me.picPrentView.Name = "picPrentView"
        Me.picPrentView.Size = New System.Drawing.Size(24, 24)
        Me.picPrentView.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'lblFindPrecent
        '
        Me.lblFindPrecent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFindPrecent.Name = "lblFindPrecent"
        Me.lblFindPrecent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnPrecent
        '
        Me.pnPrecent.Controls.Add(Me.ProgressBar1)
        Me.pnPrecent.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnPrecent.Name = "pnPrecent"
        Me.pnPrecent.Size = New System.Drawing.Size(150, 24)
        Me.pnPrecent.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        '
        'TimerHelp
        '
        Me.TimerHelp.Interval = 5000
        '
        'TimerClip
        '
        Me.TimerClip.Interval = 1000
        '
        'frmAmain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.MainPanel)
        Me.Controls.Add(Me.PanelStatus)
        Me.Controls.Add(Me.PanelTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmAmain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dictionary"
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        Me.PanelStatus.ResumeLayout(False)
        CType(Me.picPrentView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnPrecent.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents lblMy As System.Windows.Forms.Label
    Friend WithEvents cmd_lanMy As System.Windows.Forms.ComboBox
    Friend WithEvents lblUnknown As System.Windows.Forms.Label
    Friend WithEvents cmb_Lan As System.Windows.Forms.ComboBox
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents PanelStatus As System.Windows.Forms.Panel
    Friend WithEvents picPrentView As System.Windows.Forms.PictureBox
    Friend WithEvents lblFindPrecent As System.Windows.Forms.Label
    Friend WithEvents pnPrecent As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TimerHelp As System.Windows.Forms.Timer
    Friend WithEvents TimerClip As System.Windows.Forms.Timer

End Class
