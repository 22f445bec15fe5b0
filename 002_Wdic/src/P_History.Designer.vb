<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class P_History
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblCount As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(P_History))
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblCount = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblTxt = New System.Windows.Forms.TextBox()
        Me.lblDet = New System.Windows.Forms.Label()
        Me.listHistory = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lisFind = New System.Windows.Forms.DataGridView()
        Me.flug = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Word = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Language = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.seclanguage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Count = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblDictation = New System.Windows.Forms.TextBox()
        Me.lblDicDetails = New System.Windows.Forms.Label()
        Me.listDictation = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lisDictations = New System.Windows.Forms.DataGridView()
        Me.flug2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Word2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Language2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.seclanguage2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Time2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Count2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.lbledit = New System.Windows.Forms.TextBox()
        Me.lbleditdetails = New System.Windows.Forms.Label()
        Me.listEdit = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lisEdit = New System.Windows.Forms.DataGridView()
        Me.flug3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.word3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.language3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.seclanguage3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.time3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.count3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblAdd = New System.Windows.Forms.TextBox()
        Me.lblAddDetails = New System.Windows.Forms.Label()
        Me.listNew = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lisAdd = New System.Windows.Forms.DataGridView()
        Me.flug4 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.word4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.language4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.seclanguage4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.time4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.count4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn4 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.lisFind, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.lisDictations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        CType(Me.lisEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        CType(Me.lisAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "book-19-16.png")
        Me.ImageList1.Images.SetKeyName(1, "book-stack-16.png")
        Me.ImageList1.Images.SetKeyName(2, "book-24.png")
        Me.ImageList1.Images.SetKeyName(3, "bookmark-16.png")
        Me.ImageList1.Images.SetKeyName(4, "search-9-16.png")
        Me.ImageList1.Images.SetKeyName(5, "book_16.png")
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.Location = New System.Drawing.Point(236, 314)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(0, 15)
        Me.lblCount.TabIndex = 95
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(10, 10)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(5)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(678, 475)
        Me.TabControl1.TabIndex = 100
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.ImageIndex = 4
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(670, 448)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Search History"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lisFind, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(664, 442)
        Me.TableLayoutPanel1.TabIndex = 107
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(10, 10)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(245, 422)
        Me.Panel1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblTxt, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblDet, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.listHistory, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(245, 422)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'lblTxt
        '
        Me.lblTxt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblTxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblTxt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTxt.Font = New System.Drawing.Font("Arial Unicode MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTxt.Location = New System.Drawing.Point(0, 0)
        Me.lblTxt.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTxt.Multiline = True
        Me.lblTxt.Name = "lblTxt"
        Me.lblTxt.Size = New System.Drawing.Size(245, 38)
        Me.lblTxt.TabIndex = 107
        '
        'lblDet
        '
        Me.lblDet.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblDet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDet.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDet.ForeColor = System.Drawing.Color.Maroon
        Me.lblDet.Location = New System.Drawing.Point(0, 382)
        Me.lblDet.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDet.Name = "lblDet"
        Me.lblDet.Size = New System.Drawing.Size(245, 20)
        Me.lblDet.TabIndex = 106
        '
        'listHistory
        '
        Me.listHistory.BackColor = System.Drawing.Color.WhiteSmoke
        Me.listHistory.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.listHistory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.listHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listHistory.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listHistory.FullRowSelect = True
        Me.listHistory.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.listHistory.Location = New System.Drawing.Point(3, 41)
        Me.listHistory.MultiSelect = False
        Me.listHistory.Name = "listHistory"
        Me.listHistory.Size = New System.Drawing.Size(239, 338)
        Me.listHistory.SmallImageList = Me.ImageList1
        Me.listHistory.TabIndex = 108
        Me.listHistory.UseCompatibleStateImageBehavior = False
        Me.listHistory.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Meanning"
        Me.ColumnHeader2.Width = 200
        '
        'lisFind
        '
        Me.lisFind.AllowUserToAddRows = False
        Me.lisFind.AllowUserToDeleteRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.Silver
        Me.lisFind.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.lisFind.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.lisFind.BackgroundColor = System.Drawing.Color.Silver
        Me.lisFind.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lisFind.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.lisFind.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.lisFind.ColumnHeadersHeight = 24
        Me.lisFind.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.lisFind.ColumnHeadersVisible = False
        Me.lisFind.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.flug, Me.Word, Me.Language, Me.seclanguage, Me.Time, Me.Count})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.lisFind.DefaultCellStyle = DataGridViewCellStyle16
        Me.lisFind.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lisFind.GridColor = System.Drawing.Color.White
        Me.lisFind.Location = New System.Drawing.Point(275, 10)
        Me.lisFind.Margin = New System.Windows.Forms.Padding(10)
        Me.lisFind.MultiSelect = False
        Me.lisFind.Name = "lisFind"
        Me.lisFind.ReadOnly = True
        Me.lisFind.RowHeadersVisible = False
        Me.lisFind.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Arial Unicode MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lisFind.RowsDefaultCellStyle = DataGridViewCellStyle25
        Me.lisFind.RowTemplate.Height = 25
        Me.lisFind.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.lisFind.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.lisFind.ShowCellErrors = False
        Me.lisFind.Size = New System.Drawing.Size(379, 422)
        Me.lisFind.StandardTab = True
        Me.lisFind.TabIndex = 103
        '
        'flug
        '
        Me.flug.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.flug.FillWeight = 45.01622!
        Me.flug.HeaderText = ""
        Me.flug.Image = My.Resources.Resources._01
        Me.flug.MinimumWidth = 32
        Me.flug.Name = "flug"
        Me.flug.ReadOnly = True
        Me.flug.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flug.Width = 32
        '
        'Word
        '
        Me.Word.FillWeight = 132.3477!
        Me.Word.HeaderText = "Word"
        Me.Word.Name = "Word"
        Me.Word.ReadOnly = True
        '
        'Language
        '
        Me.Language.FillWeight = 98.47716!
        Me.Language.HeaderText = "Language"
        Me.Language.Name = "Language"
        Me.Language.ReadOnly = True
        Me.Language.Visible = False
        '
        'seclanguage
        '
        Me.seclanguage.HeaderText = "seclanguage"
        Me.seclanguage.Name = "seclanguage"
        Me.seclanguage.ReadOnly = True
        Me.seclanguage.Visible = False
        '
        'Time
        '
        Me.Time.HeaderText = "Time"
        Me.Time.Name = "Time"
        Me.Time.ReadOnly = True
        Me.Time.Visible = False
        '
        'Count
        '
        Me.Count.HeaderText = "Count"
        Me.Count.Name = "Count"
        Me.Count.ReadOnly = True
        Me.Count.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(670, 448)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Dictation History"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lisDictations, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(664, 442)
        Me.TableLayoutPanel3.TabIndex = 108
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.TableLayoutPanel5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(10, 10)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(245, 422)
        Me.Panel3.TabIndex = 0
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.lblDictation, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.lblDicDetails, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.listDictation, 0, 1)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 4
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(245, 422)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'lblDictation
        '
        Me.lblDictation.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblDictation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblDictation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDictation.Font = New System.Drawing.Font("Arial Unicode MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDictation.Location = New System.Drawing.Point(0, 0)
        Me.lblDictation.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDictation.Multiline = True
        Me.lblDictation.Name = "lblDictation"
        Me.lblDictation.Size = New System.Drawing.Size(245, 38)
        Me.lblDictation.TabIndex = 107
        '
        'lblDicDetails
        '
        Me.lblDicDetails.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblDicDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDicDetails.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDicDetails.ForeColor = System.Drawing.Color.Maroon
        Me.lblDicDetails.Location = New System.Drawing.Point(0, 382)
        Me.lblDicDetails.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDicDetails.Name = "lblDicDetails"
        Me.lblDicDetails.Size = New System.Drawing.Size(245, 20)
        Me.lblDicDetails.TabIndex = 106
        '
        'listDictation
        '
        Me.listDictation.BackColor = System.Drawing.Color.WhiteSmoke
        Me.listDictation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.listDictation.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.listDictation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listDictation.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listDictation.FullRowSelect = True
        Me.listDictation.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.listDictation.Location = New System.Drawing.Point(3, 41)
        Me.listDictation.MultiSelect = False
        Me.listDictation.Name = "listDictation"
        Me.listDictation.Size = New System.Drawing.Size(239, 338)
        Me.listDictation.SmallImageList = Me.ImageList1
        Me.listDictation.TabIndex = 109
        Me.listDictation.UseCompatibleStateImageBehavior = False
        Me.listDictation.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Meanning"
        Me.ColumnHeader1.Width = 200
        '
        'lisDictations
        '
        Me.lisDictations.AllowUserToAddRows = False
        Me.lisDictations.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Silver
        Me.lisDictations.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.lisDictations.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.lisDictations.BackgroundColor = System.Drawing.Color.Silver
        Me.lisDictations.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lisDictations.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.lisDictations.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.lisDictations.ColumnHeadersHeight = 24
        Me.lisDictations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.lisDictations.ColumnHeadersVisible = False
        Me.lisDictations.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.flug2, Me.Word2, Me.Language2, Me.seclanguage2, Me.Time2, Me.Count2})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.lisDictations.DefaultCellStyle = DataGridViewCellStyle5
        Me.lisDictations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lisDictations.GridColor = System.Drawing.Color.White
        Me.lisDictations.Location = New System.Drawing.Point(275, 10)
        Me.lisDictations.Margin = New System.Windows.Forms.Padding(10)
        Me.lisDictations.MultiSelect = False
        Me.lisDictations.Name = "lisDictations"
        Me.lisDictations.ReadOnly = True
        Me.lisDictations.RowHeadersVisible = False
        Me.lisDictations.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial Unicode MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lisDictations.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.lisDictations.RowTemplate.Height = 25
        Me.lisDictations.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.lisDictations.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.lisDictations.ShowCellErrors = False
        Me.lisDictations.Size = New System.Drawing.Size(379, 422)
        Me.lisDictations.StandardTab = True
        Me.lisDictations.TabIndex = 103
        '
        'flug2
        '
        Me.flug2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.flug2.FillWeight = 45.01622!
        Me.flug2.HeaderText = ""
        Me.flug2.Image = My.Resources.Resources._01
        Me.flug2.MinimumWidth = 32
        Me.flug2.Name = "flug2"
        Me.flug2.ReadOnly = True
        Me.flug2.Width = 32
        '
        'Word2
        '
        Me.Word2.FillWeight = 132.3477!
        Me.Word2.HeaderText = "Word"
        Me.Word2.Name = "Word2"
        Me.Word2.ReadOnly = True
        '
        'Language2
        '
        Me.Language2.FillWeight = 98.47716!
        Me.Language2.HeaderText = "Language"
        Me.Language2.Name = "Language2"
        Me.Language2.ReadOnly = True
        Me.Language2.Visible = False
        '
        'seclanguage2
        '
        Me.seclanguage2.HeaderText = "seclanguage2"
        Me.seclanguage2.Name = "seclanguage2"
        Me.seclanguage2.ReadOnly = True
        Me.seclanguage2.Visible = False
        '
        'Time2
        '
        Me.Time2.HeaderText = "Time"
        Me.Time2.Name = "Time2"
        Me.Time2.ReadOnly = True
        Me.Time2.Visible = False
        '
        'Count2
        '
        Me.Count2.HeaderText = "Count"
        Me.Count2.Name = "Count2"
        Me.Count2.ReadOnly = True
        Me.Count2.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel6)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(670, 448)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Edit Word"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Panel4, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lisEdit, 1, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(5)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(664, 442)
        Me.TableLayoutPanel6.TabIndex = 109
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.TableLayoutPanel7)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(10, 10)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(10)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(245, 422)
        Me.Panel4.TabIndex = 0
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.lbledit, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.lbleditdetails, 0, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.listEdit, 0, 1)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 4
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(245, 422)
        Me.TableLayoutPanel7.TabIndex = 0
        '
        'lbledit
        '
        Me.lbledit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbledit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbledit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbledit.Font = New System.Drawing.Font("Arial Unicode MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbledit.Location = New System.Drawing.Point(0, 0)
        Me.lbledit.Margin = New System.Windows.Forms.Padding(0)
        Me.lbledit.Multiline = True
        Me.lbledit.Name = "lbledit"
        Me.lbledit.Size = New System.Drawing.Size(245, 38)
        Me.lbledit.TabIndex = 107
        '
        'lbleditdetails
        '
        Me.lbleditdetails.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbleditdetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbleditdetails.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbleditdetails.ForeColor = System.Drawing.Color.Maroon
        Me.lbleditdetails.Location = New System.Drawing.Point(0, 382)
        Me.lbleditdetails.Margin = New System.Windows.Forms.Padding(0)
        Me.lbleditdetails.Name = "lbleditdetails"
        Me.lbleditdetails.Size = New System.Drawing.Size(245, 20)
        Me.lbleditdetails.TabIndex = 106
        '
        'listEdit
        '
        Me.listEdit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.listEdit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.listEdit.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.listEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listEdit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listEdit.FullRowSelect = True
        Me.listEdit.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.listEdit.Location = New System.Drawing.Point(3, 41)
        Me.listEdit.MultiSelect = False
        Me.listEdit.Name = "listEdit"
        Me.listEdit.Size = New System.Drawing.Size(239, 338)
        Me.listEdit.SmallImageList = Me.ImageList1
        Me.listEdit.TabIndex = 110
        Me.listEdit.UseCompatibleStateImageBehavior = False
        Me.listEdit.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Meanning"
        Me.ColumnHeader3.Width = 200
        '
        'lisEdit
        '
        Me.lisEdit.AllowUserToAddRows = False
        Me.lisEdit.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Silver
        Me.lisEdit.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.lisEdit.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.lisEdit.BackgroundColor = System.Drawing.Color.Silver
        Me.lisEdit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lisEdit.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.lisEdit.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.lisEdit.ColumnHeadersHeight = 24
        Me.lisEdit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.lisEdit.ColumnHeadersVisible = False
        Me.lisEdit.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.flug3, Me.word3, Me.language3, Me.seclanguage3, Me.time3, Me.count3})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.lisEdit.DefaultCellStyle = DataGridViewCellStyle13
        Me.lisEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lisEdit.GridColor = System.Drawing.Color.White
        Me.lisEdit.Location = New System.Drawing.Point(275, 10)
        Me.lisEdit.Margin = New System.Windows.Forms.Padding(10)
        Me.lisEdit.MultiSelect = False
        Me.lisEdit.Name = "lisEdit"
        Me.lisEdit.ReadOnly = True
        Me.lisEdit.RowHeadersVisible = False
        Me.lisEdit.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial Unicode MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lisEdit.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.lisEdit.RowTemplate.Height = 25
        Me.lisEdit.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.lisEdit.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.lisEdit.ShowCellErrors = False
        Me.lisEdit.Size = New System.Drawing.Size(379, 422)
        Me.lisEdit.StandardTab = True
        Me.lisEdit.TabIndex = 103
        '
        'flug3
        '
        Me.flug3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.flug3.FillWeight = 45.01622!
        Me.flug3.HeaderText = ""
        Me.flug3.Image = My.Resources.Resources._01
        Me.flug3.MinimumWidth = 32
        Me.flug3.Name = "flug3"
        Me.flug3.ReadOnly = True
        Me.flug3.Width = 32
        '
        'word3
        '
        Me.word3.FillWeight = 132.3477!
        Me.word3.HeaderText = "Word"
        Me.word3.Name = "word3"
        Me.word3.ReadOnly = True
        '
        'language3
        '
        Me.language3.FillWeight = 98.47716!
        Me.language3.HeaderText = "Language"
        Me.language3.Name = "language3"
        Me.language3.ReadOnly = True
        Me.language3.Visible = False
        '
        'seclanguage3
        '
        Me.seclanguage3.HeaderText = "Second Language"
        Me.seclanguage3.Name = "seclanguage3"
        Me.seclanguage3.ReadOnly = True
        Me.seclanguage3.Visible = False
        '
        'time3
        '
        Me.time3.HeaderText = "Time"
        Me.time3.Name = "time3"
        Me.time3.ReadOnly = True
        Me.time3.Visible = False
        '
        'count3
        '
        Me.count3.HeaderText = "Count"
        Me.count3.Name = "count3"
        Me.count3.ReadOnly = True
        Me.count3.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.Controls.Add(Me.TableLayoutPanel8)
        Me.TabPage4.ImageIndex = 0
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(670, 448)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "New Word"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.Panel5, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.lisAdd, 1, 0)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(664, 442)
        Me.TableLayoutPanel8.TabIndex = 110
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.TableLayoutPanel9)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(10, 10)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(10)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(245, 422)
        Me.Panel5.TabIndex = 0
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TableLayoutPanel9.ColumnCount = 1
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.lblAdd, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.lblAddDetails, 0, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.listNew, 0, 1)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 4
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(245, 422)
        Me.TableLayoutPanel9.TabIndex = 0
        '
        'lblAdd
        '
        Me.lblAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblAdd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblAdd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAdd.Font = New System.Drawing.Font("Arial Unicode MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdd.Location = New System.Drawing.Point(0, 0)
        Me.lblAdd.Margin = New System.Windows.Forms.Padding(0)
        Me.lblAdd.Multiline = True
        Me.lblAdd.Name = "lblAdd"
        Me.lblAdd.Size = New System.Drawing.Size(245, 38)
        Me.lblAdd.TabIndex = 107
        '
        'lblAddDetails
        '
        Me.lblAddDetails.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblAddDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAddDetails.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddDetails.ForeColor = System.Drawing.Color.Maroon
        Me.lblAddDetails.Location = New System.Drawing.Point(0, 382)
        Me.lblAddDetails.Margin = New System.Windows.Forms.Padding(0)
        Me.lblAddDetails.Name = "lblAddDetails"
        Me.lblAddDetails.Size = New System.Drawing.Size(245, 20)
        Me.lblAddDetails.TabIndex = 106
        '
        'listNew
        '
        Me.listNew.BackColor = System.Drawing.Color.WhiteSmoke
        Me.listNew.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.listNew.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4})
        Me.listNew.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listNew.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listNew.FullRowSelect = True
        Me.listNew.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.listNew.Location = New System.Drawing.Point(3, 41)
        Me.listNew.MultiSelect = False
        Me.listNew.Name = "listNew"
        Me.listNew.Size = New System.Drawing.Size(239, 338)
        Me.listNew.SmallImageList = Me.ImageList1
        Me.listNew.TabIndex = 111
        Me.listNew.UseCompatibleStateImageBehavior = False
        Me.listNew.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Meanning"
        Me.ColumnHeader4.Width = 200
        '
        'lisAdd
        '
        Me.lisAdd.AllowUserToAddRows = False
        Me.lisAdd.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Silver
        Me.lisAdd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.lisAdd.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.lisAdd.BackgroundColor = System.Drawing.Color.Silver
        Me.lisAdd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lisAdd.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.lisAdd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.lisAdd.ColumnHeadersHeight = 24
        Me.lisAdd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.lisAdd.ColumnHeadersVisible = False
        Me.lisAdd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.flug4, Me.word4, Me.language4, Me.seclanguage4, Me.time4, Me.count4})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.lisAdd.DefaultCellStyle = DataGridViewCellStyle10
        Me.lisAdd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lisAdd.GridColor = System.Drawing.Color.White
        Me.lisAdd.Location = New System.Drawing.Point(275, 10)
        Me.lisAdd.Margin = New System.Windows.Forms.Padding(10)
        Me.lisAdd.MultiSelect = False
        Me.lisAdd.Name = "lisAdd"
        Me.lisAdd.ReadOnly = True
        Me.lisAdd.RowHeadersVisible = False
        Me.lisAdd.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Arial Unicode MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lisAdd.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.lisAdd.RowTemplate.Height = 25
        Me.lisAdd.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.lisAdd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.lisAdd.ShowCellErrors = False
        Me.lisAdd.Size = New System.Drawing.Size(379, 422)
        Me.lisAdd.StandardTab = True
        Me.lisAdd.TabIndex = 103
        '
        'flug4
        '
        Me.flug4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.flug4.FillWeight = 45.01622!
        Me.flug4.HeaderText = ""
        Me.flug4.Image = My.Resources.Resources._01
        Me.flug4.MinimumWidth = 32
        Me.flug4.Name = "flug4"
        Me.flug4.ReadOnly = True
        Me.flug4.Width = 32
        '
        'word4
        '
        Me.word4.FillWeight = 132.3477!
        Me.word4.HeaderText = "Word"
        Me.word4.Name = "word4"
        Me.word4.ReadOnly = True
        '
        'language4
        '
        Me.language4.FillWeight = 98.47716!
        Me.language4.HeaderText = "Language"
        Me.language4.Name = "language4"
        Me.language4.ReadOnly = True
        Me.language4.Visible = False
        '
        'seclanguage4
        '
        Me.seclanguage4.HeaderText = "seclanguage4"
        Me.seclanguage4.Name = "seclanguage4"
        Me.seclanguage4.ReadOnly = True
        Me.seclanguage4.Visible = False
        '
        'time4
        '
        Me.time4.HeaderText = "Time"
        Me.time4.Name = "time4"
        Me.time4.ReadOnly = True
        Me.time4.Visible = False
        '
        'count4
        '
        Me.count4.HeaderText = "Count"
        Me.count4.Name = "count4"
        Me.count4.ReadOnly = True
        Me.count4.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel2.Size = New System.Drawing.Size(698, 495)
        Me.Panel2.TabIndex = 101
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn1.FillWeight = 45.01622!
        Me.DataGridViewImageColumn1.HeaderText = ""
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources._01
        Me.DataGridViewImageColumn1.MinimumWidth = 32
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewImageColumn1.Width = 32
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn2.FillWeight = 45.01622!
        Me.DataGridViewImageColumn2.HeaderText = ""
        Me.DataGridViewImageColumn2.Image = My.Resources.Resources._01
        Me.DataGridViewImageColumn2.MinimumWidth = 32
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.ReadOnly = True
        Me.DataGridViewImageColumn2.Width = 32
        '
        'DataGridViewImageColumn3
        '
        Me.DataGridViewImageColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn3.FillWeight = 45.01622!
        Me.DataGridViewImageColumn3.HeaderText = ""
        Me.DataGridViewImageColumn3.Image = My.Resources.Resources._01
        Me.DataGridViewImageColumn3.MinimumWidth = 32
        Me.DataGridViewImageColumn3.Name = "DataGridViewImageColumn3"
        Me.DataGridViewImageColumn3.ReadOnly = True
        Me.DataGridViewImageColumn3.Width = 32
        '
        'DataGridViewImageColumn4
        '
        Me.DataGridViewImageColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn4.FillWeight = 45.01622!
        Me.DataGridViewImageColumn4.HeaderText = ""
        Me.DataGridViewImageColumn4.Image = My.Resources.Resources._01
        Me.DataGridViewImageColumn4.MinimumWidth = 32
        Me.DataGridViewImageColumn4.Name = "DataGridViewImageColumn4"
        Me.DataGridViewImageColumn4.ReadOnly = True
        Me.DataGridViewImageColumn4.Width = 32
        '
        'P_History
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblCount)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "P_History"
        Me.Size = New System.Drawing.Size(698, 495)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.lisFind, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        CType(Me.lisDictations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        CType(Me.lisEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        CType(Me.lisAdd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblDet As System.Windows.Forms.Label
    Friend WithEvents lisFind As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents lblTxt As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblDictation As System.Windows.Forms.TextBox
    Friend WithEvents lblDicDetails As System.Windows.Forms.Label
    Friend WithEvents lisDictations As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbledit As System.Windows.Forms.TextBox
    Friend WithEvents lbleditdetails As System.Windows.Forms.Label
    Friend WithEvents lisEdit As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblAdd As System.Windows.Forms.TextBox
    Friend WithEvents lblAddDetails As System.Windows.Forms.Label
    Friend WithEvents lisAdd As System.Windows.Forms.DataGridView
    Friend WithEvents flug3 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents word3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents language3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seclanguage3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents time3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents count3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents flug4 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents word4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents language4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seclanguage4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents time4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents count4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents flug As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Word As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Language As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seclanguage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Time As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Count As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents flug2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Word2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Language2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seclanguage2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Time2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Count2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents listHistory As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents listDictation As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents listEdit As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents listNew As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn3 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn4 As System.Windows.Forms.DataGridViewImageColumn

End Class
