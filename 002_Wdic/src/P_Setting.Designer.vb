<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class P_Setting
    Inherits System.Windows.Forms.UserControl

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(P_Setting))
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblSubTitle = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chPatt04 = New System.Windows.Forms.RadioButton()
        Me.chPatt03 = New System.Windows.Forms.RadioButton()
        Me.chPatt02 = New System.Windows.Forms.RadioButton()
        Me.chPatt01 = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.numResult = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chWeb = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chGadget = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ch4 = New System.Windows.Forms.CheckBox()
        Me.ch3 = New System.Windows.Forms.CheckBox()
        Me.ch2 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ch1 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.butApply = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.chSuggest = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbVoice = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.NUp1 = New System.Windows.Forms.NumericUpDown()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chMouse = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.NUp2 = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmb2 = New System.Windows.Forms.ComboBox()
        Me.NUp3 = New System.Windows.Forms.NumericUpDown()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmb_Lan = New ComboxExtended.ImagedComboBox()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.numResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.NUp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUp3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Panel9, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(783, 50)
        Me.TableLayoutPanel4.TabIndex = 100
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
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(722, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 3, 5, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(54, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 17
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
        Me.lblTitle.Size = New System.Drawing.Size(62, 19)
        Me.lblTitle.TabIndex = 13
        Me.lblTitle.Text = "Settings"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.AutoSize = True
        Me.lblSubTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblSubTitle.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTitle.ForeColor = System.Drawing.Color.Black
        Me.lblSubTitle.Location = New System.Drawing.Point(7, 25)
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Size = New System.Drawing.Size(166, 18)
        Me.lblSubTitle.TabIndex = 14
        Me.lblSubTitle.Text = "manage your preferences"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Gray
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 76.02339!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 50)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 93.7788!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(783, 445)
        Me.TableLayoutPanel1.TabIndex = 101
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.DarkGray
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.79356!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.20644!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 445.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(783, 445)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.cmbVoice)
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.chSuggest)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.NUp1)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.NUp2)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.cmb2)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.NUp3)
        Me.Panel3.Controls.Add(Me.ch4)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.ch1)
        Me.Panel3.Controls.Add(Me.cmb_Lan)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(10, 10)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(372, 425)
        Me.Panel3.TabIndex = 49
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.DimGray
        Me.Label22.Location = New System.Drawing.Point(207, 280)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(92, 13)
        Me.Label22.TabIndex = 110
        Me.Label22.Text = "* eg. ...ing, ...ed"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Location = New System.Drawing.Point(62, 280)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(91, 13)
        Me.Label20.TabIndex = 108
        Me.Label20.Text = "* eg. So..., Aq..."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(29, 245)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(85, 14)
        Me.Label19.TabIndex = 107
        Me.Label19.Text = "Search Patterns"
        '
        'chPatt04
        '
        Me.chPatt04.AutoSize = True
        Me.chPatt04.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.chPatt04.Location = New System.Drawing.Point(183, 296)
        Me.chPatt04.Name = "chPatt04"
        Me.chPatt04.Size = New System.Drawing.Size(105, 18)
        Me.chPatt04.TabIndex = 106
        Me.chPatt04.TabStop = True
        Me.chPatt04.Text = "Only Equal Word"
        Me.chPatt04.UseVisualStyleBackColor = True
        '
        'chPatt03
        '
        Me.chPatt03.AutoSize = True
        Me.chPatt03.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.chPatt03.Location = New System.Drawing.Point(183, 262)
        Me.chPatt03.Name = "chPatt03"
        Me.chPatt03.Size = New System.Drawing.Size(93, 18)
        Me.chPatt03.TabIndex = 105
        Me.chPatt03.TabStop = True
        Me.chPatt03.Text = "By Last Letter"
        Me.chPatt03.UseVisualStyleBackColor = True
        '
        'chPatt02
        '
        Me.chPatt02.AutoSize = True
        Me.chPatt02.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.chPatt02.Location = New System.Drawing.Point(43, 296)
        Me.chPatt02.Name = "chPatt02"
        Me.chPatt02.Size = New System.Drawing.Size(112, 18)
        Me.chPatt02.TabIndex = 104
        Me.chPatt02.TabStop = True
        Me.chPatt02.Text = "By Content Letter "
        Me.chPatt02.UseVisualStyleBackColor = True
        '
        'chPatt01
        '
        Me.chPatt01.AutoSize = True
        Me.chPatt01.Checked = True
        Me.chPatt01.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.chPatt01.Location = New System.Drawing.Point(43, 262)
        Me.chPatt01.Name = "chPatt01"
        Me.chPatt01.Size = New System.Drawing.Size(93, 18)
        Me.chPatt01.TabIndex = 103
        Me.chPatt01.TabStop = True
        Me.chPatt01.Text = "By First Letter"
        Me.chPatt01.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(126, 220)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(68, 13)
        Me.Label17.TabIndex = 101
        Me.Label17.Text = "* words only"
        '
        'numResult
        '
        Me.numResult.Location = New System.Drawing.Point(43, 217)
        Me.numResult.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.numResult.Name = "numResult"
        Me.numResult.Size = New System.Drawing.Size(77, 22)
        Me.numResult.TabIndex = 100
        Me.numResult.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(29, 200)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(99, 14)
        Me.Label16.TabIndex = 99
        Me.Label16.Text = "Search Result Limit"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.Location = New System.Drawing.Point(58, 178)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(218, 13)
        Me.Label15.TabIndex = 97
        Me.Label15.Text = "* Automatically Find meaning firefox,IE text"
        '
        'chWeb
        '
        Me.chWeb.AutoSize = True
        Me.chWeb.BackColor = System.Drawing.Color.Transparent
        Me.chWeb.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chWeb.ForeColor = System.Drawing.Color.Black
        Me.chWeb.Location = New System.Drawing.Point(43, 157)
        Me.chWeb.Name = "chWeb"
        Me.chWeb.Size = New System.Drawing.Size(99, 18)
        Me.chWeb.TabIndex = 96
        Me.chWeb.Text = "Read Web Text"
        Me.chWeb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chWeb.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(58, 140)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(206, 13)
        Me.Label9.TabIndex = 95
        Me.Label9.Text = "* Automatically Find meaning gadget text"
        '
        'chGadget
        '
        Me.chGadget.AutoSize = True
        Me.chGadget.BackColor = System.Drawing.Color.Transparent
        Me.chGadget.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chGadget.ForeColor = System.Drawing.Color.Black
        Me.chGadget.Location = New System.Drawing.Point(43, 118)
        Me.chGadget.Name = "chGadget"
        Me.chGadget.Size = New System.Drawing.Size(112, 18)
        Me.chGadget.TabIndex = 94
        Me.chGadget.Text = "Read Gadget Text"
        Me.chGadget.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chGadget.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(63, 154)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(227, 13)
        Me.Label14.TabIndex = 53
        Me.Label14.Text = "* Display Dictation word in Application Startup"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(59, 98)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(176, 13)
        Me.Label13.TabIndex = 52
        Me.Label13.Text = "* Display Error on copy text finding"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.Location = New System.Drawing.Point(59, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(195, 13)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "* Automatically Find meaning copy text"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Location = New System.Drawing.Point(61, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(207, 13)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "* Automatically Start on Windows Startup"
        '
        'ch4
        '
        Me.ch4.AutoSize = True
        Me.ch4.BackColor = System.Drawing.Color.Transparent
        Me.ch4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch4.ForeColor = System.Drawing.Color.Black
        Me.ch4.Location = New System.Drawing.Point(49, 135)
        Me.ch4.Name = "ch4"
        Me.ch4.Size = New System.Drawing.Size(182, 18)
        Me.ch4.TabIndex = 44
        Me.ch4.Text = "Show dictation word on start up"
        Me.ch4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ch4.UseVisualStyleBackColor = False
        '
        'ch3
        '
        Me.ch3.AutoSize = True
        Me.ch3.BackColor = System.Drawing.Color.Transparent
        Me.ch3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch3.ForeColor = System.Drawing.Color.Black
        Me.ch3.Location = New System.Drawing.Point(43, 77)
        Me.ch3.Name = "ch3"
        Me.ch3.Size = New System.Drawing.Size(130, 18)
        Me.ch3.TabIndex = 43
        Me.ch3.Text = "View Error Copy Text"
        Me.ch3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ch3.UseVisualStyleBackColor = False
        '
        'ch2
        '
        Me.ch2.AutoSize = True
        Me.ch2.BackColor = System.Drawing.Color.Transparent
        Me.ch2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch2.ForeColor = System.Drawing.Color.Black
        Me.ch2.Location = New System.Drawing.Point(43, 34)
        Me.ch2.Name = "ch2"
        Me.ch2.Size = New System.Drawing.Size(102, 18)
        Me.ch2.TabIndex = 42
        Me.ch2.Text = "Read Copy Text"
        Me.ch2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ch2.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(15, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 14)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Search Words"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(12, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(184, 14)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "ALVODOR Dictionary Setting"
        '
        'ch1
        '
        Me.ch1.AutoSize = True
        Me.ch1.BackColor = System.Drawing.Color.Transparent
        Me.ch1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch1.ForeColor = System.Drawing.Color.Black
        Me.ch1.Location = New System.Drawing.Point(49, 33)
        Me.ch1.Name = "ch1"
        Me.ch1.Size = New System.Drawing.Size(192, 18)
        Me.ch1.TabIndex = 11
        Me.ch1.Text = "Automatically Start With Windows."
        Me.ch1.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.chWeb)
        Me.Panel1.Controls.Add(Me.chPatt04)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.chGadget)
        Me.Panel1.Controls.Add(Me.chPatt03)
        Me.Panel1.Controls.Add(Me.ch2)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.ch3)
        Me.Panel1.Controls.Add(Me.chPatt02)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.chPatt01)
        Me.Panel1.Controls.Add(Me.numResult)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.chMouse)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(382, 10)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0, 10, 10, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(391, 425)
        Me.Panel1.TabIndex = 50
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 231.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 390)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(391, 35)
        Me.TableLayoutPanel3.TabIndex = 121
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.butApply)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(160, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(231, 35)
        Me.Panel2.TabIndex = 121
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.exit201
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(117, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 29)
        Me.Button1.TabIndex = 121
        Me.Button1.Text = "Close [ESC]"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'butApply
        '
        Me.butApply.BackColor = System.Drawing.Color.Gray
        Me.butApply.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butApply.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butApply.Image = My.Resources.ok20
        Me.butApply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butApply.Location = New System.Drawing.Point(3, 3)
        Me.butApply.Name = "butApply"
        Me.butApply.Size = New System.Drawing.Size(110, 29)
        Me.butApply.TabIndex = 120
        Me.butApply.Text = "Apply [ALT+S]"
        Me.butApply.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butApply.UseVisualStyleBackColor = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.DimGray
        Me.Label26.Location = New System.Drawing.Point(62, 101)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(162, 13)
        Me.Label26.TabIndex = 119
        Me.Label26.Text = "* Automatically suggestion word"
        '
        'chSuggest
        '
        Me.chSuggest.AutoSize = True
        Me.chSuggest.BackColor = System.Drawing.Color.Transparent
        Me.chSuggest.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chSuggest.ForeColor = System.Drawing.Color.Black
        Me.chSuggest.Location = New System.Drawing.Point(49, 84)
        Me.chSuggest.Name = "chSuggest"
        Me.chSuggest.Size = New System.Drawing.Size(148, 18)
        Me.chSuggest.TabIndex = 118
        Me.chSuggest.Text = "Turn on word suggestion"
        Me.chSuggest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chSuggest.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(12, 177)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 14)
        Me.Label10.TabIndex = 93
        Me.Label10.Text = "Mother Tongue"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(35, 67)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(89, 14)
        Me.Label27.TabIndex = 117
        Me.Label27.Text = "Word suggestion"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(33, 195)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(137, 14)
        Me.Label18.TabIndex = 102
        Me.Label18.Text = "Select Your Mother Tongue"
        '
        'cmbVoice
        '
        Me.cmbVoice.DropDownWidth = 220
        Me.cmbVoice.FormattingEnabled = True
        Me.cmbVoice.Location = New System.Drawing.Point(49, 398)
        Me.cmbVoice.Name = "cmbVoice"
        Me.cmbVoice.Size = New System.Drawing.Size(234, 22)
        Me.cmbVoice.TabIndex = 116
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(12, 245)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 14)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "Popup Setting"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(33, 382)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(54, 14)
        Me.Label25.TabIndex = 115
        Me.Label25.Text = "Voice List"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(12, 317)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(129, 14)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Pronounce Settings"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DimGray
        Me.Label21.Location = New System.Drawing.Point(113, 290)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(73, 13)
        Me.Label21.TabIndex = 114
        Me.Label21.Text = "* second only"
        '
        'NUp1
        '
        Me.NUp1.Location = New System.Drawing.Point(49, 353)
        Me.NUp1.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NUp1.Name = "NUp1"
        Me.NUp1.Size = New System.Drawing.Size(60, 22)
        Me.NUp1.TabIndex = 14
        Me.NUp1.Value = New Decimal(New Integer() {90, 0, 0, 0})
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.DimGray
        Me.Label24.Location = New System.Drawing.Point(52, 365)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(217, 13)
        Me.Label24.TabIndex = 113
        Me.Label24.Text = "* Just mouse over text and press [ALT] key"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(33, 336)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 14)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Speak Volume"
        '
        'chMouse
        '
        Me.chMouse.AutoSize = True
        Me.chMouse.BackColor = System.Drawing.Color.Transparent
        Me.chMouse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chMouse.ForeColor = System.Drawing.Color.Black
        Me.chMouse.Location = New System.Drawing.Point(43, 347)
        Me.chMouse.Name = "chMouse"
        Me.chMouse.Size = New System.Drawing.Size(146, 18)
        Me.chMouse.TabIndex = 112
        Me.chMouse.Text = "Read Mouse Clicked Text"
        Me.chMouse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chMouse.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(195, 336)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 14)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Pronounce Speed"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(29, 330)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(118, 14)
        Me.Label23.TabIndex = 111
        Me.Label23.Text = "Search By Mouse Click"
        '
        'NUp2
        '
        Me.NUp2.Location = New System.Drawing.Point(210, 353)
        Me.NUp2.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NUp2.Name = "NUp2"
        Me.NUp2.Size = New System.Drawing.Size(73, 22)
        Me.NUp2.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(217, 265)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 14)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "Popup Effect"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(31, 267)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 14)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "Popup Display Time"
        '
        'cmb2
        '
        Me.cmb2.FormattingEnabled = True
        Me.cmb2.Items.AddRange(New Object() {"Popup", "Scroll"})
        Me.cmb2.Location = New System.Drawing.Point(208, 286)
        Me.cmb2.Name = "cmb2"
        Me.cmb2.Size = New System.Drawing.Size(73, 22)
        Me.cmb2.TabIndex = 48
        Me.cmb2.Text = "Popup"
        '
        'NUp3
        '
        Me.NUp3.Location = New System.Drawing.Point(49, 287)
        Me.NUp3.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NUp3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUp3.Name = "NUp3"
        Me.NUp3.Size = New System.Drawing.Size(60, 22)
        Me.NUp3.TabIndex = 49
        Me.NUp3.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(36, 119)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(48, 14)
        Me.Label28.TabIndex = 120
        Me.Label28.Text = "Dictation"
        '
        'cmb_Lan
        '
        Me.cmb_Lan.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cmb_Lan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Lan.DropDownWidth = 13
        Me.cmb_Lan.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Lan.FormattingEnabled = True
        Me.cmb_Lan.Location = New System.Drawing.Point(49, 212)
        Me.cmb_Lan.MaxDropDownItems = 14
        Me.cmb_Lan.Name = "cmb_Lan"
        Me.cmb_Lan.Size = New System.Drawing.Size(237, 26)
        Me.cmb_Lan.TabIndex = 92
        '
        'P_Setting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.TableLayoutPanel4)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "P_Setting"
        Me.Size = New System.Drawing.Size(783, 495)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.numResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.NUp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUp3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents Panel9 As Panel
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblSubTitle As Label
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label24 As Label
    Friend WithEvents chMouse As CheckBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents chPatt04 As RadioButton
    Friend WithEvents chPatt03 As RadioButton
    Friend WithEvents chPatt02 As RadioButton
    Friend WithEvents chPatt01 As RadioButton
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents numResult As NumericUpDown
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents chWeb As CheckBox
    Friend WithEvents Label9 As Label
    Friend WithEvents chGadget As CheckBox
    Friend WithEvents Label10 As Label
    Friend WithEvents cmb_Lan As ComboxExtended.ImagedComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents NUp3 As NumericUpDown
    Friend WithEvents cmb2 As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents ch4 As CheckBox
    Friend WithEvents ch3 As CheckBox
    Friend WithEvents NUp2 As NumericUpDown
    Friend WithEvents Label5 As Label
    Friend WithEvents ch2 As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents NUp1 As NumericUpDown
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents ch1 As CheckBox
    Friend WithEvents Label21 As Label
    Friend WithEvents cmbVoice As ComboBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents chSuggest As CheckBox
    Friend WithEvents Label27 As Label
    Friend WithEvents butApply As Button
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Button1 As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label28 As Label
End Class
