<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OnScrKey
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.RbNone = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.key61 = New WdicKeyButton()
        Me.key51 = New WdicKeyButton()
        Me.key52 = New WdicKeyButton()
        Me.key53 = New WdicKeyButton()
        Me.key54 = New WdicKeyButton()
        Me.key57 = New WdicKeyButton()
        Me.key58 = New WdicKeyButton()
        Me.key59 = New WdicKeyButton()
        Me.key50 = New WdicKeyButton()
        Me.key49 = New WdicKeyButton()
        Me.key46 = New WdicKeyButton()
        Me.key47 = New WdicKeyButton()
        Me.key48 = New WdicKeyButton()
        Me.key44 = New WdicKeyButton()
        Me.key45 = New WdicKeyButton()
        Me.key43 = New WdicKeyButton()
        Me.key41 = New WdicKeyButton()
        Me.key29 = New WdicKeyButton()
        Me.key30 = New WdicKeyButton()
        Me.key31 = New WdicKeyButton()
        Me.key32 = New WdicKeyButton()
        Me.key33 = New WdicKeyButton()
        Me.key34 = New WdicKeyButton()
        Me.key35 = New WdicKeyButton()
        Me.key36 = New WdicKeyButton()
        Me.key37 = New WdicKeyButton()
        Me.key38 = New WdicKeyButton()
        Me.key39 = New WdicKeyButton()
        Me.key40 = New WdicKeyButton()
        Me.key42 = New WdicKeyButton()
        Me.key15 = New WdicKeyButton()
        Me.key16 = New WdicKeyButton()
        Me.key17 = New WdicKeyButton()
        Me.key18 = New WdicKeyButton()
        Me.key19 = New WdicKeyButton()
        Me.key20 = New WdicKeyButton()
        Me.key21 = New WdicKeyButton()
        Me.key22 = New WdicKeyButton()
        Me.key23 = New WdicKeyButton()
        Me.key24 = New WdicKeyButton()
        Me.key25 = New WdicKeyButton()
        Me.key26 = New WdicKeyButton()
        Me.key27 = New WdicKeyButton()
        Me.key28 = New WdicKeyButton()
        Me.key14 = New WdicKeyButton()
        Me.key12 = New WdicKeyButton()
        Me.key13 = New WdicKeyButton()
        Me.key7 = New WdicKeyButton()
        Me.key8 = New WdicKeyButton()
        Me.key9 = New WdicKeyButton()
        Me.key10 = New WdicKeyButton()
        Me.key11 = New WdicKeyButton()
        Me.key4 = New WdicKeyButton()
        Me.key5 = New WdicKeyButton()
        Me.key6 = New WdicKeyButton()
        Me.key3 = New WdicKeyButton()
        Me.key2 = New WdicKeyButton()
        Me.key1 = New WdicKeyButton()
        Me.SuspendLayout()
        '
        'RbNone
        '
        Me.RbNone.AutoSize = True
        Me.RbNone.Checked = True
        Me.RbNone.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RbNone.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbNone.Location = New System.Drawing.Point(7, 173)
        Me.RbNone.Name = "RbNone"
        Me.RbNone.Size = New System.Drawing.Size(63, 19)
        Me.RbNone.TabIndex = 65
        Me.RbNone.Text = "On Top"
        Me.RbNone.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Sinhala"})
        Me.ComboBox1.Location = New System.Drawing.Point(335, 172)
        Me.ComboBox1.MaxDropDownItems = 3
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(162, 21)
        Me.ComboBox1.TabIndex = 67
        '
        'key61
        '
        Me.key61.BackColor = System.Drawing.Color.Black
        Me.key61.DisabledForeColor = System.Drawing.Color.Black
        Me.key61.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key61.ImagetoDesable = Nothing
        Me.key61.Location = New System.Drawing.Point(7, 136)
        Me.key61.Margin = New System.Windows.Forms.Padding(0)
        Me.key61.Name = "key61"
        Me.key61.PersistantMode = True
        Me.key61.Press = False
        Me.key61.Pushed = False
        Me.key61.ReSetting = True
        Me.key61.Size = New System.Drawing.Size(48, 30)
        Me.key61.TabIndex = 61
        Me.key61.Text = "Ctrl"
        Me.key61.UseVisualStyleBackColor = True
        '
        'key51
        '
        Me.key51.BackColor = System.Drawing.Color.Black
        Me.key51.DisabledForeColor = System.Drawing.Color.Black
        Me.key51.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key51.ImagetoDesable = Nothing
        Me.key51.Location = New System.Drawing.Point(121, 104)
        Me.key51.Margin = New System.Windows.Forms.Padding(0)
        Me.key51.Name = "key51"
        Me.key51.PersistantMode = True
        Me.key51.Press = False
        Me.key51.Pushed = False
        Me.key51.ReSetting = True
        Me.key51.Size = New System.Drawing.Size(32, 30)
        Me.key51.TabIndex = 51
        Me.key51.Text = "51"
        Me.key51.UseVisualStyleBackColor = True
        '
        'key52
        '
        Me.key52.BackColor = System.Drawing.Color.Black
        Me.key52.DisabledForeColor = System.Drawing.Color.Black
        Me.key52.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key52.ImagetoDesable = Nothing
        Me.key52.Location = New System.Drawing.Point(88, 104)
        Me.key52.Margin = New System.Windows.Forms.Padding(0)
        Me.key52.Name = "key52"
        Me.key52.PersistantMode = True
        Me.key52.Press = False
        Me.key52.Pushed = False
        Me.key52.ReSetting = True
        Me.key52.Size = New System.Drawing.Size(32, 30)
        Me.key52.TabIndex = 52
        Me.key52.Text = "52"
        Me.key52.UseVisualStyleBackColor = True
        '
        'key53
        '
        Me.key53.BackColor = System.Drawing.Color.Black
        Me.key53.DisabledForeColor = System.Drawing.Color.Black
        Me.key53.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key53.ImagetoDesable = Nothing
        Me.key53.Location = New System.Drawing.Point(7, 104)
        Me.key53.Margin = New System.Windows.Forms.Padding(0)
        Me.key53.Name = "key53"
        Me.key53.PersistantMode = True
        Me.key53.Press = False
        Me.key53.Pushed = False
        Me.key53.ReSetting = True
        Me.key53.Size = New System.Drawing.Size(80, 30)
        Me.key53.TabIndex = 53
        Me.key53.Text = "Shift"
        Me.key53.UseVisualStyleBackColor = True
        '
        'key54
        '
        Me.key54.BackColor = System.Drawing.Color.Black
        Me.key54.DisabledForeColor = System.Drawing.Color.Black
        Me.key54.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key54.ImagetoDesable = Nothing
        Me.key54.Location = New System.Drawing.Point(450, 136)
        Me.key54.Margin = New System.Windows.Forms.Padding(0)
        Me.key54.Name = "key54"
        Me.key54.PersistantMode = True
        Me.key54.Press = False
        Me.key54.Pushed = False
        Me.key54.ReSetting = True
        Me.key54.Size = New System.Drawing.Size(48, 30)
        Me.key54.TabIndex = 54
        Me.key54.Text = "Ctrl"
        Me.key54.UseVisualStyleBackColor = True
        '
        'key57
        '
        Me.key57.BackColor = System.Drawing.Color.Black
        Me.key57.DisabledForeColor = System.Drawing.Color.Black
        Me.key57.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key57.ImagetoDesable = Nothing
        Me.key57.Location = New System.Drawing.Point(401, 136)
        Me.key57.Margin = New System.Windows.Forms.Padding(0)
        Me.key57.Name = "key57"
        Me.key57.PersistantMode = True
        Me.key57.Press = False
        Me.key57.Pushed = False
        Me.key57.ReSetting = True
        Me.key57.Size = New System.Drawing.Size(48, 30)
        Me.key57.TabIndex = 57
        Me.key57.Text = "Alt"
        Me.key57.UseVisualStyleBackColor = True
        '
        'key58
        '
        Me.key58.BackColor = System.Drawing.Color.Black
        Me.key58.DisabledForeColor = System.Drawing.Color.Black
        Me.key58.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key58.ImagetoDesable = Nothing
        Me.key58.Location = New System.Drawing.Point(105, 136)
        Me.key58.Margin = New System.Windows.Forms.Padding(0)
        Me.key58.Name = "key58"
        Me.key58.PersistantMode = True
        Me.key58.Press = False
        Me.key58.Pushed = False
        Me.key58.ReSetting = True
        Me.key58.Size = New System.Drawing.Size(295, 30)
        Me.key58.TabIndex = 58
        Me.key58.Text = "Space"
        Me.key58.UseVisualStyleBackColor = True
        '
        'key59
        '
        Me.key59.BackColor = System.Drawing.Color.Black
        Me.key59.DisabledForeColor = System.Drawing.Color.Black
        Me.key59.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key59.ImagetoDesable = Nothing
        Me.key59.Location = New System.Drawing.Point(56, 136)
        Me.key59.Margin = New System.Windows.Forms.Padding(0)
        Me.key59.Name = "key59"
        Me.key59.PersistantMode = True
        Me.key59.Press = False
        Me.key59.Pushed = False
        Me.key59.ReSetting = True
        Me.key59.Size = New System.Drawing.Size(48, 30)
        Me.key59.TabIndex = 59
        Me.key59.Text = "Alt"
        Me.key59.UseVisualStyleBackColor = True
        '
        'key50
        '
        Me.key50.BackColor = System.Drawing.Color.Black
        Me.key50.DisabledForeColor = System.Drawing.Color.Black
        Me.key50.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key50.ImagetoDesable = Nothing
        Me.key50.Location = New System.Drawing.Point(154, 104)
        Me.key50.Margin = New System.Windows.Forms.Padding(0)
        Me.key50.Name = "key50"
        Me.key50.PersistantMode = True
        Me.key50.Press = False
        Me.key50.Pushed = False
        Me.key50.ReSetting = True
        Me.key50.Size = New System.Drawing.Size(32, 30)
        Me.key50.TabIndex = 50
        Me.key50.Text = "50"
        Me.key50.UseVisualStyleBackColor = True
        '
        'key49
        '
        Me.key49.BackColor = System.Drawing.Color.Black
        Me.key49.DisabledForeColor = System.Drawing.Color.Black
        Me.key49.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key49.ImagetoDesable = Nothing
        Me.key49.Location = New System.Drawing.Point(187, 104)
        Me.key49.Margin = New System.Windows.Forms.Padding(0)
        Me.key49.Name = "key49"
        Me.key49.PersistantMode = True
        Me.key49.Press = False
        Me.key49.Pushed = False
        Me.key49.ReSetting = True
        Me.key49.Size = New System.Drawing.Size(32, 30)
        Me.key49.TabIndex = 49
        Me.key49.Text = "49"
        Me.key49.UseVisualStyleBackColor = True
        '
        'key46
        '
        Me.key46.BackColor = System.Drawing.Color.Black
        Me.key46.DisabledForeColor = System.Drawing.Color.Black
        Me.key46.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key46.ImagetoDesable = Nothing
        Me.key46.Location = New System.Drawing.Point(286, 104)
        Me.key46.Margin = New System.Windows.Forms.Padding(0)
        Me.key46.Name = "key46"
        Me.key46.PersistantMode = True
        Me.key46.Press = False
        Me.key46.Pushed = False
        Me.key46.ReSetting = True
        Me.key46.Size = New System.Drawing.Size(32, 30)
        Me.key46.TabIndex = 46
        Me.key46.Text = "46"
        Me.key46.UseVisualStyleBackColor = True
        '
        'key47
        '
        Me.key47.BackColor = System.Drawing.Color.Black
        Me.key47.DisabledForeColor = System.Drawing.Color.Black
        Me.key47.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key47.ImagetoDesable = Nothing
        Me.key47.Location = New System.Drawing.Point(253, 104)
        Me.key47.Margin = New System.Windows.Forms.Padding(0)
        Me.key47.Name = "key47"
        Me.key47.PersistantMode = True
        Me.key47.Press = False
        Me.key47.Pushed = False
        Me.key47.ReSetting = True
        Me.key47.Size = New System.Drawing.Size(32, 30)
        Me.key47.TabIndex = 47
        Me.key47.Text = "47"
        Me.key47.UseVisualStyleBackColor = True
        '
        'key48
        '
        Me.key48.BackColor = System.Drawing.Color.Black
        Me.key48.DisabledForeColor = System.Drawing.Color.Black
        Me.key48.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key48.ImagetoDesable = Nothing
        Me.key48.Location = New System.Drawing.Point(220, 104)
        Me.key48.Margin = New System.Windows.Forms.Padding(0)
        Me.key48.Name = "key48"
        Me.key48.PersistantMode = True
        Me.key48.Press = False
        Me.key48.Pushed = False
        Me.key48.ReSetting = True
        Me.key48.Size = New System.Drawing.Size(32, 30)
        Me.key48.TabIndex = 48
        Me.key48.Text = "48"
        Me.key48.UseVisualStyleBackColor = True
        '
        'key44
        '
        Me.key44.BackColor = System.Drawing.Color.Black
        Me.key44.DisabledForeColor = System.Drawing.Color.Black
        Me.key44.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key44.ImagetoDesable = Nothing
        Me.key44.Location = New System.Drawing.Point(352, 104)
        Me.key44.Margin = New System.Windows.Forms.Padding(0)
        Me.key44.Name = "key44"
        Me.key44.PersistantMode = True
        Me.key44.Press = False
        Me.key44.Pushed = False
        Me.key44.ReSetting = True
        Me.key44.Size = New System.Drawing.Size(32, 30)
        Me.key44.TabIndex = 44
        Me.key44.Text = "44"
        Me.key44.UseVisualStyleBackColor = True
        '
        'key45
        '
        Me.key45.BackColor = System.Drawing.Color.Black
        Me.key45.DisabledForeColor = System.Drawing.Color.Black
        Me.key45.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key45.ImagetoDesable = Nothing
        Me.key45.Location = New System.Drawing.Point(319, 104)
        Me.key45.Margin = New System.Windows.Forms.Padding(0)
        Me.key45.Name = "key45"
        Me.key45.PersistantMode = True
        Me.key45.Press = False
        Me.key45.Pushed = False
        Me.key45.ReSetting = True
        Me.key45.Size = New System.Drawing.Size(32, 30)
        Me.key45.TabIndex = 45
        Me.key45.Text = "45"
        Me.key45.UseVisualStyleBackColor = True
        '
        'key43
        '
        Me.key43.BackColor = System.Drawing.Color.Black
        Me.key43.DisabledForeColor = System.Drawing.Color.Black
        Me.key43.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key43.ImagetoDesable = Nothing
        Me.key43.Location = New System.Drawing.Point(385, 104)
        Me.key43.Margin = New System.Windows.Forms.Padding(0)
        Me.key43.Name = "key43"
        Me.key43.PersistantMode = True
        Me.key43.Press = False
        Me.key43.Pushed = False
        Me.key43.ReSetting = True
        Me.key43.Size = New System.Drawing.Size(32, 30)
        Me.key43.TabIndex = 43
        Me.key43.Text = "43"
        Me.key43.UseVisualStyleBackColor = True
        '
        'key41
        '
        Me.key41.BackColor = System.Drawing.Color.Black
        Me.key41.DisabledForeColor = System.Drawing.Color.Black
        Me.key41.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key41.ImagetoDesable = Nothing
        Me.key41.Location = New System.Drawing.Point(7, 72)
        Me.key41.Margin = New System.Windows.Forms.Padding(0)
        Me.key41.Name = "key41"
        Me.key41.PersistantMode = True
        Me.key41.Press = False
        Me.key41.Pushed = False
        Me.key41.ReSetting = True
        Me.key41.Size = New System.Drawing.Size(63, 30)
        Me.key41.TabIndex = 41
        Me.key41.Text = "Caps Lock"
        Me.key41.UseVisualStyleBackColor = True
        '
        'key29
        '
        Me.key29.BackColor = System.Drawing.Color.Black
        Me.key29.DisabledForeColor = System.Drawing.Color.Black
        Me.key29.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key29.ImagetoDesable = Nothing
        Me.key29.Location = New System.Drawing.Point(434, 72)
        Me.key29.Margin = New System.Windows.Forms.Padding(0)
        Me.key29.Name = "key29"
        Me.key29.PersistantMode = True
        Me.key29.Press = False
        Me.key29.Pushed = False
        Me.key29.ReSetting = True
        Me.key29.Size = New System.Drawing.Size(64, 30)
        Me.key29.TabIndex = 29
        Me.key29.Text = "Enter"
        Me.key29.UseVisualStyleBackColor = True
        '
        'key30
        '
        Me.key30.BackColor = System.Drawing.Color.Black
        Me.key30.DisabledForeColor = System.Drawing.Color.Black
        Me.key30.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key30.ImagetoDesable = Nothing
        Me.key30.Location = New System.Drawing.Point(401, 72)
        Me.key30.Margin = New System.Windows.Forms.Padding(0)
        Me.key30.Name = "key30"
        Me.key30.PersistantMode = True
        Me.key30.Press = False
        Me.key30.Pushed = False
        Me.key30.ReSetting = True
        Me.key30.Size = New System.Drawing.Size(32, 30)
        Me.key30.TabIndex = 30
        Me.key30.Text = "30"
        Me.key30.UseVisualStyleBackColor = True
        '
        'key31
        '
        Me.key31.BackColor = System.Drawing.Color.Black
        Me.key31.DisabledForeColor = System.Drawing.Color.Black
        Me.key31.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key31.ImagetoDesable = Nothing
        Me.key31.Location = New System.Drawing.Point(368, 72)
        Me.key31.Margin = New System.Windows.Forms.Padding(0)
        Me.key31.Name = "key31"
        Me.key31.PersistantMode = True
        Me.key31.Press = False
        Me.key31.Pushed = False
        Me.key31.ReSetting = True
        Me.key31.Size = New System.Drawing.Size(32, 30)
        Me.key31.TabIndex = 31
        Me.key31.Text = "31"
        Me.key31.UseVisualStyleBackColor = True
        '
        'key32
        '
        Me.key32.BackColor = System.Drawing.Color.Black
        Me.key32.DisabledForeColor = System.Drawing.Color.Black
        Me.key32.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key32.ImagetoDesable = Nothing
        Me.key32.Location = New System.Drawing.Point(335, 72)
        Me.key32.Margin = New System.Windows.Forms.Padding(0)
        Me.key32.Name = "key32"
        Me.key32.PersistantMode = True
        Me.key32.Press = False
        Me.key32.Pushed = False
        Me.key32.ReSetting = True
        Me.key32.Size = New System.Drawing.Size(32, 30)
        Me.key32.TabIndex = 32
        Me.key32.Text = "32"
        Me.key32.UseVisualStyleBackColor = True
        '
        'key33
        '
        Me.key33.BackColor = System.Drawing.Color.Black
        Me.key33.DisabledForeColor = System.Drawing.Color.Black
        Me.key33.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key33.ImagetoDesable = Nothing
        Me.key33.Location = New System.Drawing.Point(302, 72)
        Me.key33.Margin = New System.Windows.Forms.Padding(0)
        Me.key33.Name = "key33"
        Me.key33.PersistantMode = True
        Me.key33.Press = False
        Me.key33.Pushed = False
        Me.key33.ReSetting = True
        Me.key33.Size = New System.Drawing.Size(32, 30)
        Me.key33.TabIndex = 33
        Me.key33.Text = "33"
        Me.key33.UseVisualStyleBackColor = True
        '
        'key34
        '
        Me.key34.BackColor = System.Drawing.Color.Black
        Me.key34.DisabledForeColor = System.Drawing.Color.Black
        Me.key34.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key34.ImagetoDesable = Nothing
        Me.key34.Location = New System.Drawing.Point(269, 72)
        Me.key34.Margin = New System.Windows.Forms.Padding(0)
        Me.key34.Name = "key34"
        Me.key34.PersistantMode = True
        Me.key34.Press = False
        Me.key34.Pushed = False
        Me.key34.ReSetting = True
        Me.key34.Size = New System.Drawing.Size(32, 30)
        Me.key34.TabIndex = 34
        Me.key34.Text = "34"
        Me.key34.UseVisualStyleBackColor = True
        '
        'key35
        '
        Me.key35.BackColor = System.Drawing.Color.Black
        Me.key35.DisabledForeColor = System.Drawing.Color.Black
        Me.key35.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key35.ImagetoDesable = Nothing
        Me.key35.Location = New System.Drawing.Point(236, 72)
        Me.key35.Margin = New System.Windows.Forms.Padding(0)
        Me.key35.Name = "key35"
        Me.key35.PersistantMode = True
        Me.key35.Press = False
        Me.key35.Pushed = False
        Me.key35.ReSetting = True
        Me.key35.Size = New System.Drawing.Size(32, 30)
        Me.key35.TabIndex = 35
        Me.key35.Text = "35"
        Me.key35.UseVisualStyleBackColor = True
        '
        'key36
        '
        Me.key36.BackColor = System.Drawing.Color.Black
        Me.key36.DisabledForeColor = System.Drawing.Color.Black
        Me.key36.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key36.ImagetoDesable = Nothing
        Me.key36.Location = New System.Drawing.Point(203, 72)
        Me.key36.Margin = New System.Windows.Forms.Padding(0)
        Me.key36.Name = "key36"
        Me.key36.PersistantMode = True
        Me.key36.Press = False
        Me.key36.Pushed = False
        Me.key36.ReSetting = True
        Me.key36.Size = New System.Drawing.Size(32, 30)
        Me.key36.TabIndex = 36
        Me.key36.Text = "36"
        Me.key36.UseVisualStyleBackColor = True
        '
        'key37
        '
        Me.key37.BackColor = System.Drawing.Color.Black
        Me.key37.DisabledForeColor = System.Drawing.Color.Black
        Me.key37.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key37.ImagetoDesable = Nothing
        Me.key37.Location = New System.Drawing.Point(170, 72)
        Me.key37.Margin = New System.Windows.Forms.Padding(0)
        Me.key37.Name = "key37"
        Me.key37.PersistantMode = True
        Me.key37.Press = False
        Me.key37.Pushed = False
        Me.key37.ReSetting = True
        Me.key37.Size = New System.Drawing.Size(32, 30)
        Me.key37.TabIndex = 37
        Me.key37.Text = "37"
        Me.key37.UseVisualStyleBackColor = True
        '
        'key38
        '
        Me.key38.BackColor = System.Drawing.Color.Black
        Me.key38.DisabledForeColor = System.Drawing.Color.Black
        Me.key38.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key38.ImagetoDesable = Nothing
        Me.key38.Location = New System.Drawing.Point(137, 72)
        Me.key38.Margin = New System.Windows.Forms.Padding(0)
        Me.key38.Name = "key38"
        Me.key38.PersistantMode = True
        Me.key38.Press = False
        Me.key38.Pushed = False
        Me.key38.ReSetting = True
        Me.key38.Size = New System.Drawing.Size(32, 30)
        Me.key38.TabIndex = 38
        Me.key38.Text = "38"
        Me.key38.UseVisualStyleBackColor = True
        '
        'key39
        '
        Me.key39.BackColor = System.Drawing.Color.Black
        Me.key39.DisabledForeColor = System.Drawing.Color.Black
        Me.key39.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key39.ImagetoDesable = Nothing
        Me.key39.Location = New System.Drawing.Point(104, 72)
        Me.key39.Margin = New System.Windows.Forms.Padding(0)
        Me.key39.Name = "key39"
        Me.key39.PersistantMode = True
        Me.key39.Press = False
        Me.key39.Pushed = False
        Me.key39.ReSetting = True
        Me.key39.Size = New System.Drawing.Size(32, 30)
        Me.key39.TabIndex = 39
        Me.key39.Text = "39"
        Me.key39.UseVisualStyleBackColor = True
        '
        'key40
        '
        Me.key40.BackColor = System.Drawing.Color.Black
        Me.key40.DisabledForeColor = System.Drawing.Color.Black
        Me.key40.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key40.ImagetoDesable = Nothing
        Me.key40.Location = New System.Drawing.Point(71, 72)
        Me.key40.Margin = New System.Windows.Forms.Padding(0)
        Me.key40.Name = "key40"
        Me.key40.PersistantMode = True
        Me.key40.Press = False
        Me.key40.Pushed = False
        Me.key40.ReSetting = True
        Me.key40.Size = New System.Drawing.Size(32, 30)
        Me.key40.TabIndex = 40
        Me.key40.Text = "40"
        Me.key40.UseVisualStyleBackColor = True
        '
        'key42
        '
        Me.key42.BackColor = System.Drawing.Color.Black
        Me.key42.DisabledForeColor = System.Drawing.Color.Black
        Me.key42.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key42.ImagetoDesable = Nothing
        Me.key42.Location = New System.Drawing.Point(418, 104)
        Me.key42.Margin = New System.Windows.Forms.Padding(0)
        Me.key42.Name = "key42"
        Me.key42.PersistantMode = True
        Me.key42.Press = False
        Me.key42.Pushed = False
        Me.key42.ReSetting = True
        Me.key42.Size = New System.Drawing.Size(80, 30)
        Me.key42.TabIndex = 42
        Me.key42.Text = "Shift"
        Me.key42.UseVisualStyleBackColor = True
        '
        'key15
        '
        Me.key15.BackColor = System.Drawing.Color.Black
        Me.key15.DisabledForeColor = System.Drawing.Color.Black
        Me.key15.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key15.ImagetoDesable = Nothing
        Me.key15.Location = New System.Drawing.Point(451, 40)
        Me.key15.Margin = New System.Windows.Forms.Padding(0)
        Me.key15.Name = "key15"
        Me.key15.PersistantMode = True
        Me.key15.Press = False
        Me.key15.Pushed = False
        Me.key15.ReSetting = True
        Me.key15.Size = New System.Drawing.Size(47, 30)
        Me.key15.TabIndex = 15
        Me.key15.Text = "15"
        Me.key15.UseVisualStyleBackColor = True
        '
        'key16
        '
        Me.key16.BackColor = System.Drawing.Color.Black
        Me.key16.DisabledForeColor = System.Drawing.Color.Black
        Me.key16.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key16.ImagetoDesable = Nothing
        Me.key16.Location = New System.Drawing.Point(418, 40)
        Me.key16.Margin = New System.Windows.Forms.Padding(0)
        Me.key16.Name = "key16"
        Me.key16.PersistantMode = True
        Me.key16.Press = False
        Me.key16.Pushed = False
        Me.key16.ReSetting = True
        Me.key16.Size = New System.Drawing.Size(32, 30)
        Me.key16.TabIndex = 16
        Me.key16.Text = "16"
        Me.key16.UseVisualStyleBackColor = True
        '
        'key17
        '
        Me.key17.BackColor = System.Drawing.Color.Black
        Me.key17.DisabledForeColor = System.Drawing.Color.Black
        Me.key17.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key17.ImagetoDesable = Nothing
        Me.key17.Location = New System.Drawing.Point(385, 40)
        Me.key17.Margin = New System.Windows.Forms.Padding(0)
        Me.key17.Name = "key17"
        Me.key17.PersistantMode = True
        Me.key17.Press = False
        Me.key17.Pushed = False
        Me.key17.ReSetting = True
        Me.key17.Size = New System.Drawing.Size(32, 30)
        Me.key17.TabIndex = 17
        Me.key17.Text = "17"
        Me.key17.UseVisualStyleBackColor = True
        '
        'key18
        '
        Me.key18.BackColor = System.Drawing.Color.Black
        Me.key18.DisabledForeColor = System.Drawing.Color.Black
        Me.key18.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key18.ImagetoDesable = Nothing
        Me.key18.Location = New System.Drawing.Point(352, 40)
        Me.key18.Margin = New System.Windows.Forms.Padding(0)
        Me.key18.Name = "key18"
        Me.key18.PersistantMode = True
        Me.key18.Press = False
        Me.key18.Pushed = False
        Me.key18.ReSetting = True
        Me.key18.Size = New System.Drawing.Size(32, 30)
        Me.key18.TabIndex = 18
        Me.key18.Text = "18"
        Me.key18.UseVisualStyleBackColor = True
        '
        'key19
        '
        Me.key19.BackColor = System.Drawing.Color.Black
        Me.key19.DisabledForeColor = System.Drawing.Color.Black
        Me.key19.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key19.ImagetoDesable = Nothing
        Me.key19.Location = New System.Drawing.Point(319, 40)
        Me.key19.Margin = New System.Windows.Forms.Padding(0)
        Me.key19.Name = "key19"
        Me.key19.PersistantMode = True
        Me.key19.Press = False
        Me.key19.Pushed = False
        Me.key19.ReSetting = True
        Me.key19.Size = New System.Drawing.Size(32, 30)
        Me.key19.TabIndex = 19
        Me.key19.Text = "19"
        Me.key19.UseVisualStyleBackColor = True
        '
        'key20
        '
        Me.key20.BackColor = System.Drawing.Color.Black
        Me.key20.DisabledForeColor = System.Drawing.Color.Black
        Me.key20.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key20.ImagetoDesable = Nothing
        Me.key20.Location = New System.Drawing.Point(286, 40)
        Me.key20.Margin = New System.Windows.Forms.Padding(0)
        Me.key20.Name = "key20"
        Me.key20.PersistantMode = True
        Me.key20.Press = False
        Me.key20.Pushed = False
        Me.key20.ReSetting = True
        Me.key20.Size = New System.Drawing.Size(32, 30)
        Me.key20.TabIndex = 20
        Me.key20.Text = "20"
        Me.key20.UseVisualStyleBackColor = True
        '
        'key21
        '
        Me.key21.BackColor = System.Drawing.Color.Black
        Me.key21.DisabledForeColor = System.Drawing.Color.Black
        Me.key21.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key21.ImagetoDesable = Nothing
        Me.key21.Location = New System.Drawing.Point(253, 40)
        Me.key21.Margin = New System.Windows.Forms.Padding(0)
        Me.key21.Name = "key21"
        Me.key21.PersistantMode = True
        Me.key21.Press = False
        Me.key21.Pushed = False
        Me.key21.ReSetting = True
        Me.key21.Size = New System.Drawing.Size(32, 30)
        Me.key21.TabIndex = 21
        Me.key21.Text = "21"
        Me.key21.UseVisualStyleBackColor = True
        '
        'key22
        '
        Me.key22.BackColor = System.Drawing.Color.Black
        Me.key22.DisabledForeColor = System.Drawing.Color.Black
        Me.key22.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key22.ImagetoDesable = Nothing
        Me.key22.Location = New System.Drawing.Point(220, 40)
        Me.key22.Margin = New System.Windows.Forms.Padding(0)
        Me.key22.Name = "key22"
        Me.key22.PersistantMode = True
        Me.key22.Press = False
        Me.key22.Pushed = False
        Me.key22.ReSetting = True
        Me.key22.Size = New System.Drawing.Size(32, 30)
        Me.key22.TabIndex = 22
        Me.key22.Text = "22"
        Me.key22.UseVisualStyleBackColor = True
        '
        'key23
        '
        Me.key23.BackColor = System.Drawing.Color.Black
        Me.key23.DisabledForeColor = System.Drawing.Color.Black
        Me.key23.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key23.ImagetoDesable = Nothing
        Me.key23.Location = New System.Drawing.Point(187, 40)
        Me.key23.Margin = New System.Windows.Forms.Padding(0)
        Me.key23.Name = "key23"
        Me.key23.PersistantMode = True
        Me.key23.Press = False
        Me.key23.Pushed = False
        Me.key23.ReSetting = True
        Me.key23.Size = New System.Drawing.Size(32, 30)
        Me.key23.TabIndex = 23
        Me.key23.Text = "23"
        Me.key23.UseVisualStyleBackColor = True
        '
        'key24
        '
        Me.key24.BackColor = System.Drawing.Color.Black
        Me.key24.DisabledForeColor = System.Drawing.Color.Black
        Me.key24.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key24.ImagetoDesable = Nothing
        Me.key24.Location = New System.Drawing.Point(154, 40)
        Me.key24.Margin = New System.Windows.Forms.Padding(0)
        Me.key24.Name = "key24"
        Me.key24.PersistantMode = True
        Me.key24.Press = False
        Me.key24.Pushed = False
        Me.key24.ReSetting = True
        Me.key24.Size = New System.Drawing.Size(32, 30)
        Me.key24.TabIndex = 24
        Me.key24.Text = "24"
        Me.key24.UseVisualStyleBackColor = True
        '
        'key25
        '
        Me.key25.BackColor = System.Drawing.Color.Black
        Me.key25.DisabledForeColor = System.Drawing.Color.Black
        Me.key25.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key25.ImagetoDesable = Nothing
        Me.key25.Location = New System.Drawing.Point(121, 40)
        Me.key25.Margin = New System.Windows.Forms.Padding(0)
        Me.key25.Name = "key25"
        Me.key25.PersistantMode = True
        Me.key25.Press = False
        Me.key25.Pushed = False
        Me.key25.ReSetting = True
        Me.key25.Size = New System.Drawing.Size(32, 30)
        Me.key25.TabIndex = 25
        Me.key25.Text = "25"
        Me.key25.UseVisualStyleBackColor = True
        '
        'key26
        '
        Me.key26.BackColor = System.Drawing.Color.Black
        Me.key26.DisabledForeColor = System.Drawing.Color.Black
        Me.key26.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key26.ImagetoDesable = Nothing
        Me.key26.Location = New System.Drawing.Point(88, 40)
        Me.key26.Margin = New System.Windows.Forms.Padding(0)
        Me.key26.Name = "key26"
        Me.key26.PersistantMode = True
        Me.key26.Press = False
        Me.key26.Pushed = False
        Me.key26.ReSetting = True
        Me.key26.Size = New System.Drawing.Size(32, 30)
        Me.key26.TabIndex = 26
        Me.key26.Text = "26"
        Me.key26.UseVisualStyleBackColor = True
        '
        'key27
        '
        Me.key27.BackColor = System.Drawing.Color.Black
        Me.key27.DisabledForeColor = System.Drawing.Color.Black
        Me.key27.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key27.ImagetoDesable = Nothing
        Me.key27.Location = New System.Drawing.Point(55, 40)
        Me.key27.Margin = New System.Windows.Forms.Padding(0)
        Me.key27.Name = "key27"
        Me.key27.PersistantMode = True
        Me.key27.Press = False
        Me.key27.Pushed = False
        Me.key27.ReSetting = True
        Me.key27.Size = New System.Drawing.Size(32, 30)
        Me.key27.TabIndex = 27
        Me.key27.Text = "27"
        Me.key27.UseVisualStyleBackColor = True
        '
        'key28
        '
        Me.key28.BackColor = System.Drawing.Color.Black
        Me.key28.DisabledForeColor = System.Drawing.Color.Black
        Me.key28.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key28.ImagetoDesable = Nothing
        Me.key28.Location = New System.Drawing.Point(7, 40)
        Me.key28.Margin = New System.Windows.Forms.Padding(0)
        Me.key28.Name = "key28"
        Me.key28.PersistantMode = True
        Me.key28.Press = False
        Me.key28.Pushed = False
        Me.key28.ReSetting = True
        Me.key28.Size = New System.Drawing.Size(47, 30)
        Me.key28.TabIndex = 28
        Me.key28.Text = "Tab"
        Me.key28.UseVisualStyleBackColor = True
        '
        'key14
        '
        Me.key14.BackColor = System.Drawing.Color.Black
        Me.key14.DisabledForeColor = System.Drawing.Color.Black
        Me.key14.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key14.ImagetoDesable = Nothing
        Me.key14.Location = New System.Drawing.Point(436, 8)
        Me.key14.Margin = New System.Windows.Forms.Padding(0)
        Me.key14.Name = "key14"
        Me.key14.PersistantMode = True
        Me.key14.Press = False
        Me.key14.Pushed = False
        Me.key14.ReSetting = True
        Me.key14.Size = New System.Drawing.Size(62, 30)
        Me.key14.TabIndex = 14
        Me.key14.Text = "Backspace"
        Me.key14.UseVisualStyleBackColor = True
        '
        'key12
        '
        Me.key12.BackColor = System.Drawing.Color.Black
        Me.key12.DisabledForeColor = System.Drawing.Color.Black
        Me.key12.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key12.ImagetoDesable = Nothing
        Me.key12.Location = New System.Drawing.Point(370, 8)
        Me.key12.Margin = New System.Windows.Forms.Padding(0)
        Me.key12.Name = "key12"
        Me.key12.PersistantMode = True
        Me.key12.Press = False
        Me.key12.Pushed = False
        Me.key12.ReSetting = True
        Me.key12.Size = New System.Drawing.Size(32, 30)
        Me.key12.TabIndex = 12
        Me.key12.Text = "12"
        Me.key12.UseVisualStyleBackColor = True
        '
        'key13
        '
        Me.key13.BackColor = System.Drawing.Color.Black
        Me.key13.DisabledForeColor = System.Drawing.Color.Black
        Me.key13.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key13.ImagetoDesable = Nothing
        Me.key13.Location = New System.Drawing.Point(403, 8)
        Me.key13.Margin = New System.Windows.Forms.Padding(0)
        Me.key13.Name = "key13"
        Me.key13.PersistantMode = True
        Me.key13.Press = False
        Me.key13.Pushed = False
        Me.key13.ReSetting = True
        Me.key13.Size = New System.Drawing.Size(32, 30)
        Me.key13.TabIndex = 13
        Me.key13.Text = "13"
        Me.key13.UseVisualStyleBackColor = True
        '
        'key7
        '
        Me.key7.BackColor = System.Drawing.Color.Black
        Me.key7.DisabledForeColor = System.Drawing.Color.Black
        Me.key7.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key7.ImagetoDesable = Nothing
        Me.key7.Location = New System.Drawing.Point(205, 8)
        Me.key7.Margin = New System.Windows.Forms.Padding(0)
        Me.key7.Name = "key7"
        Me.key7.PersistantMode = True
        Me.key7.Press = False
        Me.key7.Pushed = False
        Me.key7.ReSetting = True
        Me.key7.Size = New System.Drawing.Size(32, 30)
        Me.key7.TabIndex = 7
        Me.key7.Text = "7"
        Me.key7.UseVisualStyleBackColor = True
        '
        'key8
        '
        Me.key8.BackColor = System.Drawing.Color.Black
        Me.key8.DisabledForeColor = System.Drawing.Color.Black
        Me.key8.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key8.ImagetoDesable = Nothing
        Me.key8.Location = New System.Drawing.Point(238, 8)
        Me.key8.Margin = New System.Windows.Forms.Padding(0)
        Me.key8.Name = "key8"
        Me.key8.PersistantMode = True
        Me.key8.Press = False
        Me.key8.Pushed = False
        Me.key8.ReSetting = True
        Me.key8.Size = New System.Drawing.Size(32, 30)
        Me.key8.TabIndex = 8
        Me.key8.Text = "8"
        Me.key8.UseVisualStyleBackColor = True
        '
        'key9
        '
        Me.key9.BackColor = System.Drawing.Color.Black
        Me.key9.DisabledForeColor = System.Drawing.Color.Black
        Me.key9.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key9.ImagetoDesable = Nothing
        Me.key9.Location = New System.Drawing.Point(271, 8)
        Me.key9.Margin = New System.Windows.Forms.Padding(0)
        Me.key9.Name = "key9"
        Me.key9.PersistantMode = True
        Me.key9.Press = False
        Me.key9.Pushed = False
        Me.key9.ReSetting = True
        Me.key9.Size = New System.Drawing.Size(32, 30)
        Me.key9.TabIndex = 9
        Me.key9.Text = "9"
        Me.key9.UseVisualStyleBackColor = True
        '
        'key10
        '
        Me.key10.BackColor = System.Drawing.Color.Black
        Me.key10.DisabledForeColor = System.Drawing.Color.Black
        Me.key10.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key10.ImagetoDesable = Nothing
        Me.key10.Location = New System.Drawing.Point(304, 8)
        Me.key10.Margin = New System.Windows.Forms.Padding(0)
        Me.key10.Name = "key10"
        Me.key10.PersistantMode = True
        Me.key10.Press = False
        Me.key10.Pushed = False
        Me.key10.ReSetting = True
        Me.key10.Size = New System.Drawing.Size(32, 30)
        Me.key10.TabIndex = 10
        Me.key10.Text = "10"
        Me.key10.UseVisualStyleBackColor = True
        '
        'key11
        '
        Me.key11.BackColor = System.Drawing.Color.Black
        Me.key11.DisabledForeColor = System.Drawing.Color.Black
        Me.key11.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key11.ImagetoDesable = Nothing
        Me.key11.Location = New System.Drawing.Point(337, 8)
        Me.key11.Margin = New System.Windows.Forms.Padding(0)
        Me.key11.Name = "key11"
        Me.key11.PersistantMode = True
        Me.key11.Press = False
        Me.key11.Pushed = False
        Me.key11.ReSetting = True
        Me.key11.Size = New System.Drawing.Size(32, 30)
        Me.key11.TabIndex = 11
        Me.key11.Text = "11"
        Me.key11.UseVisualStyleBackColor = True
        '
        'key4
        '
        Me.key4.BackColor = System.Drawing.Color.Black
        Me.key4.DisabledForeColor = System.Drawing.Color.Black
        Me.key4.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key4.ImagetoDesable = Nothing
        Me.key4.Location = New System.Drawing.Point(106, 8)
        Me.key4.Margin = New System.Windows.Forms.Padding(0)
        Me.key4.Name = "key4"
        Me.key4.PersistantMode = True
        Me.key4.Press = False
        Me.key4.Pushed = False
        Me.key4.ReSetting = True
        Me.key4.Size = New System.Drawing.Size(32, 30)
        Me.key4.TabIndex = 4
        Me.key4.Text = "4"
        Me.key4.UseVisualStyleBackColor = True
        '
        'key5
        '
        Me.key5.BackColor = System.Drawing.Color.Black
        Me.key5.DisabledForeColor = System.Drawing.Color.Black
        Me.key5.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key5.ImagetoDesable = Nothing
        Me.key5.Location = New System.Drawing.Point(139, 8)
        Me.key5.Margin = New System.Windows.Forms.Padding(0)
        Me.key5.Name = "key5"
        Me.key5.PersistantMode = True
        Me.key5.Press = False
        Me.key5.Pushed = False
        Me.key5.ReSetting = True
        Me.key5.Size = New System.Drawing.Size(32, 30)
        Me.key5.TabIndex = 5
        Me.key5.Text = "5"
        Me.key5.UseVisualStyleBackColor = True
        '
        'key6
        '
        Me.key6.BackColor = System.Drawing.Color.Black
        Me.key6.DisabledForeColor = System.Drawing.Color.Black
        Me.key6.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key6.ImagetoDesable = Nothing
        Me.key6.Location = New System.Drawing.Point(172, 8)
        Me.key6.Margin = New System.Windows.Forms.Padding(0)
        Me.key6.Name = "key6"
        Me.key6.PersistantMode = True
        Me.key6.Press = False
        Me.key6.Pushed = False
        Me.key6.ReSetting = True
        Me.key6.Size = New System.Drawing.Size(32, 30)
        Me.key6.TabIndex = 6
        Me.key6.Text = "6"
        Me.key6.UseVisualStyleBackColor = True
        '
        'key3
        '
        Me.key3.BackColor = System.Drawing.Color.Black
        Me.key3.DisabledForeColor = System.Drawing.Color.Black
        Me.key3.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key3.ImagetoDesable = Nothing
        Me.key3.Location = New System.Drawing.Point(73, 8)
        Me.key3.Margin = New System.Windows.Forms.Padding(0)
        Me.key3.Name = "key3"
        Me.key3.PersistantMode = True
        Me.key3.Press = False
        Me.key3.Pushed = False
        Me.key3.ReSetting = True
        Me.key3.Size = New System.Drawing.Size(32, 30)
        Me.key3.TabIndex = 3
        Me.key3.Text = "3"
        Me.key3.UseVisualStyleBackColor = True
        '
        'key2
        '
        Me.key2.BackColor = System.Drawing.Color.Black
        Me.key2.DisabledForeColor = System.Drawing.Color.Black
        Me.key2.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key2.ImagetoDesable = Nothing
        Me.key2.Location = New System.Drawing.Point(40, 8)
        Me.key2.Margin = New System.Windows.Forms.Padding(0)
        Me.key2.Name = "key2"
        Me.key2.PersistantMode = True
        Me.key2.Press = False
        Me.key2.Pushed = False
        Me.key2.ReSetting = True
        Me.key2.Size = New System.Drawing.Size(32, 30)
        Me.key2.TabIndex = 2
        Me.key2.Text = "2"
        Me.key2.UseVisualStyleBackColor = True
        '
        'key1
        '
        Me.key1.BackColor = System.Drawing.Color.Black
        Me.key1.DisabledForeColor = System.Drawing.Color.Black
        Me.key1.Font = New System.Drawing.Font("Arial Unicode MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.key1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.key1.ImagetoDesable = Nothing
        Me.key1.Location = New System.Drawing.Point(7, 8)
        Me.key1.Margin = New System.Windows.Forms.Padding(0)
        Me.key1.Name = "key1"
        Me.key1.PersistantMode = True
        Me.key1.Press = False
        Me.key1.Pushed = False
        Me.key1.ReSetting = True
        Me.key1.Size = New System.Drawing.Size(32, 30)
        Me.key1.TabIndex = 1
        Me.key1.Text = "1"
        Me.key1.UseVisualStyleBackColor = True
        '
        'OnScrKey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.RbNone)
        Me.Controls.Add(Me.key61)
        Me.Controls.Add(Me.key51)
        Me.Controls.Add(Me.key52)
        Me.Controls.Add(Me.key53)
        Me.Controls.Add(Me.key54)
        Me.Controls.Add(Me.key57)
        Me.Controls.Add(Me.key58)
        Me.Controls.Add(Me.key59)
        Me.Controls.Add(Me.key50)
        Me.Controls.Add(Me.key49)
        Me.Controls.Add(Me.key46)
        Me.Controls.Add(Me.key47)
        Me.Controls.Add(Me.key48)
        Me.Controls.Add(Me.key44)
        Me.Controls.Add(Me.key45)
        Me.Controls.Add(Me.key43)
        Me.Controls.Add(Me.key41)
        Me.Controls.Add(Me.key29)
        Me.Controls.Add(Me.key30)
        Me.Controls.Add(Me.key31)
        Me.Controls.Add(Me.key32)
        Me.Controls.Add(Me.key33)
        Me.Controls.Add(Me.key34)
        Me.Controls.Add(Me.key35)
        Me.Controls.Add(Me.key36)
        Me.Controls.Add(Me.key37)
        Me.Controls.Add(Me.key38)
        Me.Controls.Add(Me.key39)
        Me.Controls.Add(Me.key40)
        Me.Controls.Add(Me.key42)
        Me.Controls.Add(Me.key15)
        Me.Controls.Add(Me.key16)
        Me.Controls.Add(Me.key17)
        Me.Controls.Add(Me.key18)
        Me.Controls.Add(Me.key19)
        Me.Controls.Add(Me.key20)
        Me.Controls.Add(Me.key21)
        Me.Controls.Add(Me.key22)
        Me.Controls.Add(Me.key23)
        Me.Controls.Add(Me.key24)
        Me.Controls.Add(Me.key25)
        Me.Controls.Add(Me.key26)
        Me.Controls.Add(Me.key27)
        Me.Controls.Add(Me.key28)
        Me.Controls.Add(Me.key14)
        Me.Controls.Add(Me.key12)
        Me.Controls.Add(Me.key13)
        Me.Controls.Add(Me.key7)
        Me.Controls.Add(Me.key8)
        Me.Controls.Add(Me.key9)
        Me.Controls.Add(Me.key10)
        Me.Controls.Add(Me.key11)
        Me.Controls.Add(Me.key4)
        Me.Controls.Add(Me.key5)
        Me.Controls.Add(Me.key6)
        Me.Controls.Add(Me.key3)
        Me.Controls.Add(Me.key2)
        Me.Controls.Add(Me.key1)
        Me.Name = "OnScrKey"
        Me.Size = New System.Drawing.Size(505, 198)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents key1 As WdicKeyButton
    Friend WithEvents key2 As WdicKeyButton
    Friend WithEvents key3 As WdicKeyButton
    Friend WithEvents key4 As WdicKeyButton
    Friend WithEvents key5 As WdicKeyButton
    Friend WithEvents key6 As WdicKeyButton
    Friend WithEvents key7 As WdicKeyButton
    Friend WithEvents key8 As WdicKeyButton
    Friend WithEvents key9 As WdicKeyButton
    Friend WithEvents key10 As WdicKeyButton
    Friend WithEvents key11 As WdicKeyButton
    Friend WithEvents key12 As WdicKeyButton
    Friend WithEvents key13 As WdicKeyButton
    Friend WithEvents key14 As WdicKeyButton
    Friend WithEvents key15 As WdicKeyButton
    Friend WithEvents key16 As WdicKeyButton
    Friend WithEvents key17 As WdicKeyButton
    Friend WithEvents key18 As WdicKeyButton
    Friend WithEvents key19 As WdicKeyButton
    Friend WithEvents key20 As WdicKeyButton
    Friend WithEvents key21 As WdicKeyButton
    Friend WithEvents key22 As WdicKeyButton
    Friend WithEvents key23 As WdicKeyButton
    Friend WithEvents key24 As WdicKeyButton
    Friend WithEvents key25 As WdicKeyButton
    Friend WithEvents key26 As WdicKeyButton
    Friend WithEvents key27 As WdicKeyButton
    Friend WithEvents key28 As WdicKeyButton
    Friend WithEvents key29 As WdicKeyButton
    Friend WithEvents key30 As WdicKeyButton
    Friend WithEvents key31 As WdicKeyButton
    Friend WithEvents key32 As WdicKeyButton
    Friend WithEvents key33 As WdicKeyButton
    Friend WithEvents key34 As WdicKeyButton
    Friend WithEvents key35 As WdicKeyButton
    Friend WithEvents key36 As WdicKeyButton
    Friend WithEvents key37 As WdicKeyButton
    Friend WithEvents key38 As WdicKeyButton
    Friend WithEvents key39 As WdicKeyButton
    Friend WithEvents key40 As WdicKeyButton
    Friend WithEvents key42 As WdicKeyButton
    Friend WithEvents key41 As WdicKeyButton
    Friend WithEvents key43 As WdicKeyButton
    Friend WithEvents key44 As WdicKeyButton
    Friend WithEvents key45 As WdicKeyButton
    Friend WithEvents key46 As WdicKeyButton
    Friend WithEvents key48 As WdicKeyButton
    Friend WithEvents key49 As WdicKeyButton
    Friend WithEvents key50 As WdicKeyButton
    Friend WithEvents key51 As WdicKeyButton
    Friend WithEvents key52 As WdicKeyButton
    Friend WithEvents key53 As WdicKeyButton
    Friend WithEvents key54 As WdicKeyButton
    Friend WithEvents key57 As WdicKeyButton
    Friend WithEvents key58 As WdicKeyButton
    Friend WithEvents key59 As WdicKeyButton
    Friend WithEvents key61 As WdicKeyButton
    Friend WithEvents key47 As WdicKeyButton
    Friend WithEvents RbNone As CheckBox
    Friend WithEvents ComboBox1 As ComboBox
End Class
