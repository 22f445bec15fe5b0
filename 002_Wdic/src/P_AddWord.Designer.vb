<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class P_AddWord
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
    Public WithEvents ChSearch As System.Windows.Forms.CheckBox
    Public WithEvents cmbSubject As System.Windows.Forms.ComboBox
    Public WithEvents txtSinhala As ModernTextBoxe.CTextBox
    Public WithEvents txtSinglish As ModernTextBoxe.CTextBox
    Public WithEvents txtEng As ModernTextBoxe.CTextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lblSubjec As System.Windows.Forms.Label
    Public WithEvents lblMeanning As System.Windows.Forms.Label
    Public WithEvents lblNewword As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblSubTitle As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lisFind As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents lblIntro As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlSinglish As System.Windows.Forms.Panel
    Friend WithEvents Word As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Subjective As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(P_AddWord))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblCount = New System.Windows.Forms.Label()
        Me.ChSearch = New System.Windows.Forms.CheckBox()
        Me.cmbSubject = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblSubjec = New System.Windows.Forms.Label()
        Me.lblMeanning = New System.Windows.Forms.Label()
        Me.lblNewword = New System.Windows.Forms.Label()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblSubTitle = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtSinhala = New Wdic.ModernTextBoxe.CTextBox()
        Me.ButSave = New System.Windows.Forms.Button()
        Me.lblIntro = New System.Windows.Forms.Label()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.txtEng = New Wdic.ModernTextBoxe.CTextBox()
        Me.pnlSinglish = New System.Windows.Forms.Panel()
        Me.txtSinglish = New Wdic.ModernTextBoxe.CTextBox()
        Me.lisFind = New System.Windows.Forms.DataGridView()
        Me.Word = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Subjective = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlSinglish.SuspendLayout()
        CType(Me.lisFind, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "book_next.png")
        Me.ImageList1.Images.SetKeyName(1, "book_addressHS.png")
        Me.ImageList1.Images.SetKeyName(2, "Book_openHS.png")
        Me.ImageList1.Images.SetKeyName(3, "Book_angleHS.png")
        Me.ImageList1.Images.SetKeyName(4, "book_16.png")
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
        'ChSearch
        '
        Me.ChSearch.BackColor = System.Drawing.Color.Transparent
        Me.ChSearch.Checked = True
        Me.ChSearch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ChSearch.Location = New System.Drawing.Point(163, 20)
        Me.ChSearch.Name = "ChSearch"
        Me.ChSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChSearch.Size = New System.Drawing.Size(94, 16)
        Me.ChSearch.TabIndex = 91
        Me.ChSearch.Text = "Search Word"
        Me.ChSearch.UseVisualStyleBackColor = False
        '
        'cmbSubject
        '
        Me.cmbSubject.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSubject.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSubject.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSubject.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSubject.Location = New System.Drawing.Point(11, 86)
        Me.cmbSubject.MaxDropDownItems = 31
        Me.cmbSubject.Name = "cmbSubject"
        Me.cmbSubject.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSubject.Size = New System.Drawing.Size(267, 22)
        Me.cmbSubject.Sorted = True
        Me.cmbSubject.TabIndex = 88
        Me.cmbSubject.Text = "Noun"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(267, 14)
        Me.Label7.TabIndex = 90
        Me.Label7.Text = "Type using Singlish"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSubjec
        '
        Me.lblSubjec.AutoSize = True
        Me.lblSubjec.BackColor = System.Drawing.Color.Transparent
        Me.lblSubjec.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSubjec.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubjec.ForeColor = System.Drawing.Color.Black
        Me.lblSubjec.Location = New System.Drawing.Point(8, 69)
        Me.lblSubjec.Name = "lblSubjec"
        Me.lblSubjec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSubjec.Size = New System.Drawing.Size(88, 14)
        Me.lblSubjec.TabIndex = 89
        Me.lblSubjec.Text = "2). Subjective:"
        '
        'lblMeanning
        '
        Me.lblMeanning.AutoSize = True
        Me.lblMeanning.BackColor = System.Drawing.Color.Transparent
        Me.lblMeanning.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeanning.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanning.ForeColor = System.Drawing.Color.Black
        Me.lblMeanning.Location = New System.Drawing.Point(8, 119)
        Me.lblMeanning.Name = "lblMeanning"
        Me.lblMeanning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeanning.Size = New System.Drawing.Size(76, 14)
        Me.lblMeanning.TabIndex = 85
        Me.lblMeanning.Text = "3). Meaning:"
        '
        'lblNewword
        '
        Me.lblNewword.AutoSize = True
        Me.lblNewword.BackColor = System.Drawing.Color.Transparent
        Me.lblNewword.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNewword.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewword.ForeColor = System.Drawing.Color.Black
        Me.lblNewword.Location = New System.Drawing.Point(8, 20)
        Me.lblNewword.Name = "lblNewword"
        Me.lblNewword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewword.Size = New System.Drawing.Size(138, 14)
        Me.lblNewword.TabIndex = 84
        Me.lblNewword.Text = "1). New word in English"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Panel9, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(783, 50)
        Me.TableLayoutPanel4.TabIndex = 99
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Gray
        Me.Panel9.Controls.Add(Me.PictureBox1)
        Me.Panel9.Controls.Add(Me.lblTitle)
        Me.Panel9.Controls.Add(Me.lblSubTitle)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(783, 50)
        Me.Panel9.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.DarkGray
        Me.PictureBox1.Image = My.Resources.Resources.addword
        Me.PictureBox1.Location = New System.Drawing.Point(722, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(54, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Location = New System.Drawing.Point(7, 6)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(77, 19)
        Me.lblTitle.TabIndex = 13
        Me.lblTitle.Text = "Add word"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.AutoSize = True
        Me.lblSubTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblSubTitle.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTitle.ForeColor = System.Drawing.Color.Black
        Me.lblSubTitle.Location = New System.Drawing.Point(7, 25)
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Size = New System.Drawing.Size(102, 18)
        Me.lblSubTitle.TabIndex = 14
        Me.lblSubTitle.Text = "add new words"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.lblMeanning)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.txtSinhala)
        Me.Panel1.Controls.Add(Me.ButSave)
        Me.Panel1.Controls.Add(Me.lblIntro)
        Me.Panel1.Controls.Add(Me.cmdUpdate)
        Me.Panel1.Controls.Add(Me.lblNewword)
        Me.Panel1.Controls.Add(Me.cmbSubject)
        Me.Panel1.Controls.Add(Me.ChSearch)
        Me.Panel1.Controls.Add(Me.lblSubjec)
        Me.Panel1.Controls.Add(Me.txtEng)
        Me.Panel1.Controls.Add(Me.pnlSinglish)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(293, 445)
        Me.Panel1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gray
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.redo_5_16
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(11, 228)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(267, 30)
        Me.Button1.TabIndex = 98
        Me.Button1.Text = "Reset [ALT+R]"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'txtSinhala
        '
        Me.txtSinhala.AcceptsReturn = True
        Me.txtSinhala.BackColor = System.Drawing.Color.Gray
        Me.txtSinhala.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSinhala.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSinhala.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSinhala.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSinhala.Location = New System.Drawing.Point(11, 136)
        Me.txtSinhala.MaxLength = 0
        Me.txtSinhala.Name = "txtSinhala"
        Me.txtSinhala.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSinhala.Size = New System.Drawing.Size(267, 19)
        Me.txtSinhala.TabIndex = 92
        Me.txtSinhala.WaterMark = "Meanning"
        Me.txtSinhala.WaterMarkActiveForeColor = System.Drawing.Color.Gray
        Me.txtSinhala.WaterMarkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSinhala.WaterMarkForeColor = System.Drawing.Color.LightGray
        '
        'ButSave
        '
        Me.ButSave.BackColor = System.Drawing.Color.Gray
        Me.ButSave.Enabled = False
        Me.ButSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButSave.Image = My.Resources.Resources.addword20
        Me.ButSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButSave.Location = New System.Drawing.Point(10, 264)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(268, 30)
        Me.ButSave.TabIndex = 94
        Me.ButSave.Text = "Add Word [ALT+W]"
        Me.ButSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButSave.UseVisualStyleBackColor = False
        '
        'lblIntro
        '
        Me.lblIntro.BackColor = System.Drawing.Color.Transparent
        Me.lblIntro.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblIntro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntro.ForeColor = System.Drawing.Color.Maroon
        Me.lblIntro.Location = New System.Drawing.Point(0, 356)
        Me.lblIntro.Name = "lblIntro"
        Me.lblIntro.Padding = New System.Windows.Forms.Padding(10)
        Me.lblIntro.Size = New System.Drawing.Size(293, 89)
        Me.lblIntro.TabIndex = 105
        Me.lblIntro.Text = "* Add new word enter English word 1) And Search word is existing on system select" & _
    " subjective 2) and enter Sinhala meaning 3)"
        '
        'cmdUpdate
        '
        Me.cmdUpdate.BackColor = System.Drawing.Color.Gray
        Me.cmdUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.Image = My.Resources.Resources.ok20
        Me.cmdUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdUpdate.Location = New System.Drawing.Point(10, 300)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(268, 30)
        Me.cmdUpdate.TabIndex = 97
        Me.cmdUpdate.Text = "Save [ALT+S]"
        Me.cmdUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdUpdate.UseVisualStyleBackColor = False
        '
        'txtEng
        '
        Me.txtEng.AcceptsReturn = True
        Me.txtEng.BackColor = System.Drawing.Color.Gray
        Me.txtEng.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEng.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEng.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEng.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEng.Location = New System.Drawing.Point(11, 42)
        Me.txtEng.MaxLength = 0
        Me.txtEng.Name = "txtEng"
        Me.txtEng.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEng.Size = New System.Drawing.Size(267, 19)
        Me.txtEng.TabIndex = 86
        Me.txtEng.WaterMark = "New word in English"
        Me.txtEng.WaterMarkActiveForeColor = System.Drawing.Color.Silver
        Me.txtEng.WaterMarkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEng.WaterMarkForeColor = System.Drawing.Color.LightGray
        '
        'pnlSinglish
        '
        Me.pnlSinglish.Controls.Add(Me.Label7)
        Me.pnlSinglish.Controls.Add(Me.txtSinglish)
        Me.pnlSinglish.Location = New System.Drawing.Point(11, 161)
        Me.pnlSinglish.Name = "pnlSinglish"
        Me.pnlSinglish.Size = New System.Drawing.Size(267, 35)
        Me.pnlSinglish.TabIndex = 106
        Me.pnlSinglish.Visible = False
        '
        'txtSinglish
        '
        Me.txtSinglish.AcceptsReturn = True
        Me.txtSinglish.BackColor = System.Drawing.Color.Silver
        Me.txtSinglish.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSinglish.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSinglish.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtSinglish.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSinglish.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSinglish.Location = New System.Drawing.Point(0, 16)
        Me.txtSinglish.MaxLength = 0
        Me.txtSinglish.Name = "txtSinglish"
        Me.txtSinglish.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSinglish.Size = New System.Drawing.Size(267, 19)
        Me.txtSinglish.TabIndex = 87
        Me.txtSinglish.WaterMark = "Type using Sinhala Phonetic"
        Me.txtSinglish.WaterMarkActiveForeColor = System.Drawing.Color.Silver
        Me.txtSinglish.WaterMarkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSinglish.WaterMarkForeColor = System.Drawing.Color.LightGray
        '
        'lisFind
        '
        Me.lisFind.AllowUserToAddRows = False
        Me.lisFind.AllowUserToDeleteRows = False
        Me.lisFind.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lisFind.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.lisFind.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.lisFind.BackgroundColor = System.Drawing.Color.Silver
        Me.lisFind.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lisFind.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.lisFind.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.lisFind.ColumnHeadersHeight = 24
        Me.lisFind.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.lisFind.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Word, Me.Subjective})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.lisFind.DefaultCellStyle = DataGridViewCellStyle2
        Me.lisFind.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lisFind.EnableHeadersVisualStyles = False
        Me.lisFind.GridColor = System.Drawing.Color.White
        Me.lisFind.Location = New System.Drawing.Point(303, 10)
        Me.lisFind.Margin = New System.Windows.Forms.Padding(10)
        Me.lisFind.MultiSelect = False
        Me.lisFind.Name = "lisFind"
        Me.lisFind.ReadOnly = True
        Me.lisFind.RowHeadersVisible = False
        Me.lisFind.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial Unicode MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lisFind.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.lisFind.RowTemplate.Height = 25
        Me.lisFind.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.lisFind.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.lisFind.ShowCellErrors = False
        Me.lisFind.Size = New System.Drawing.Size(470, 425)
        Me.lisFind.StandardTab = True
        Me.lisFind.TabIndex = 103
        '
        'Word
        '
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Word.DefaultCellStyle = DataGridViewCellStyle3
        Me.Word.FillWeight = 190.0!
        Me.Word.HeaderText = "Word"
        Me.Word.Name = "Word"
        Me.Word.ReadOnly = True
        '
        'Subjective
        '
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Subjective.DefaultCellStyle = DataGridViewCellStyle4
        Me.Subjective.FillWeight = 98.47716!
        Me.Subjective.HeaderText = "Subjective"
        Me.Subjective.Name = "Subjective"
        Me.Subjective.ReadOnly = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.DarkGray
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 293.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lisFind, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 50)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(783, 445)
        Me.TableLayoutPanel1.TabIndex = 106
        '
        'P_AddWord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.TableLayoutPanel4)
        Me.Controls.Add(Me.lblCount)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "P_AddWord"
        Me.Size = New System.Drawing.Size(783, 495)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlSinglish.ResumeLayout(False)
        Me.pnlSinglish.PerformLayout()
        CType(Me.lisFind, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
