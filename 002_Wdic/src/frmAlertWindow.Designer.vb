<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlertWindow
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlertWindow))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblAction = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.LinkLabel()
        Me.lblNT = New System.Windows.Forms.Label()
        Me.lblReson = New System.Windows.Forms.Label()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblDown = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pnlSpk = New System.Windows.Forms.Panel()
        Me.PanelTop.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'lblAction
        '
        Me.lblAction.BackColor = System.Drawing.Color.Transparent
        Me.lblAction.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblAction.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction.ForeColor = System.Drawing.Color.White
        Me.lblAction.Location = New System.Drawing.Point(0, 0)
        Me.lblAction.Margin = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.lblAction.Size = New System.Drawing.Size(156, 13)
        Me.lblAction.TabIndex = 1
        Me.lblAction.Text = "copy text"
        Me.lblAction.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle
        '
        Me.lblTitle.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTitle.Location = New System.Drawing.Point(32, 0)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblTitle.Size = New System.Drawing.Size(262, 23)
        Me.lblTitle.TabIndex = 17
        Me.lblTitle.TabStop = True
        Me.lblTitle.Text = "Block URL"
        Me.lblTitle.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        '
        'lblNT
        '
        Me.lblNT.BackColor = System.Drawing.Color.Transparent
        Me.lblNT.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblNT.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNT.ForeColor = System.Drawing.Color.White
        Me.lblNT.Location = New System.Drawing.Point(0, 0)
        Me.lblNT.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblNT.Name = "lblNT"
        Me.lblNT.Padding = New System.Windows.Forms.Padding(3)
        Me.lblNT.Size = New System.Drawing.Size(150, 20)
        Me.lblNT.TabIndex = 14
        Me.lblNT.Text = "ALVODOR Dictionary 2014"
        '
        'lblReson
        '
        Me.lblReson.BackColor = System.Drawing.Color.Transparent
        Me.lblReson.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblReson.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReson.Location = New System.Drawing.Point(3, 29)
        Me.lblReson.Name = "lblReson"
        Me.lblReson.Size = New System.Drawing.Size(294, 41)
        Me.lblReson.TabIndex = 18
        Me.lblReson.Text = "Reosn"
        '
        'PanelTop
        '
        Me.PanelTop.BackColor = System.Drawing.Color.DimGray
        Me.PanelTop.Controls.Add(Me.lblNT)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(300, 20)
        Me.PanelTop.TabIndex = 19
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DimGray
        Me.Panel1.Controls.Add(Me.lblDown)
        Me.Panel1.Controls.Add(Me.lblAction)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 90)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(300, 13)
        Me.Panel1.TabIndex = 20
        '
        'lblDown
        '
        Me.lblDown.BackColor = System.Drawing.Color.Transparent
        Me.lblDown.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblDown.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDown.ForeColor = System.Drawing.Color.White
        Me.lblDown.Location = New System.Drawing.Point(144, 0)
        Me.lblDown.Margin = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.lblDown.Name = "lblDown"
        Me.lblDown.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.lblDown.Size = New System.Drawing.Size(156, 13)
        Me.lblDown.TabIndex = 2
        Me.lblDown.Text = "Hi!"
        Me.lblDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblReson, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 20)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(300, 70)
        Me.TableLayoutPanel1.TabIndex = 21
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.lblTitle)
        Me.Panel2.Controls.Add(Me.pnlSpk)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(294, 23)
        Me.Panel2.TabIndex = 15
        '
        'pnlSpk
        '
        Me.pnlSpk.BackColor = System.Drawing.Color.Transparent
        Me.pnlSpk.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSpk.Location = New System.Drawing.Point(0, 0)
        Me.pnlSpk.Name = "pnlSpk"
        Me.pnlSpk.Size = New System.Drawing.Size(26, 23)
        Me.pnlSpk.TabIndex = 0
        '
        'frmAlertWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(300, 103)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAlertWindow"
        Me.ShowInTaskbar = False
        Me.Text = "Window"
        Me.PanelTop.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblAction As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.LinkLabel
    Friend WithEvents lblNT As System.Windows.Forms.Label
    Friend WithEvents lblReson As System.Windows.Forms.Label
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDown As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pnlSpk As System.Windows.Forms.Panel
End Class
