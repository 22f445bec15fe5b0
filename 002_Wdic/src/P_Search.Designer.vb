<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class P_Search
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(P_Search))
        Me.txtWord = New System.Windows.Forms.TextBox()
        Me.lstWord = New System.Windows.Forms.ListView()
        Me.lstMeaning = New System.Windows.Forms.ListView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'txtWord
        '
        Me.txtWord.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWord.Location = New System.Drawing.Point(8, 8)
        Me.txtWord.Name = "txtWord"
        Me.txtWord.Size = New System.Drawing.Size(250, 27)
        Me.txtWord.TabIndex = 0
        '
        'lstWord
        '
        Me.lstWord.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstWord.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstWord.HideSelection = False
        Me.lstWord.Location = New System.Drawing.Point(8, 42)
        Me.lstWord.MultiSelect = False
        Me.lstWord.Name = "lstWord"
        Me.lstWord.Size = New System.Drawing.Size(250, 350)
        Me.lstWord.SmallImageList = Me.ImageList1
        Me.lstWord.TabIndex = 1
        Me.lstWord.UseCompatibleStateImageBehavior = False
        Me.lstWord.View = System.Windows.Forms.View.List
        '
        'lstMeaning
        '
        Me.lstMeaning.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstMeaning.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMeaning.Location = New System.Drawing.Point(266, 8)
        Me.lstMeaning.Name = "lstMeaning"
        Me.lstMeaning.Size = New System.Drawing.Size(426, 384)
        Me.lstMeaning.SmallImageList = Me.ImageList1
        Me.lstMeaning.TabIndex = 2
        Me.lstMeaning.UseCompatibleStateImageBehavior = False
        Me.lstMeaning.View = System.Windows.Forms.View.List
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "0")
        Me.ImageList1.Images.SetKeyName(1, "1")
        Me.ImageList1.Images.SetKeyName(2, "2")
        Me.ImageList1.Images.SetKeyName(3, "3")
        Me.ImageList1.Images.SetKeyName(4, "4")
        '
        'P_Search
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lstMeaning)
        Me.Controls.Add(Me.lstWord)
        Me.Controls.Add(Me.txtWord)
        Me.Name = "P_Search"
        Me.Size = New System.Drawing.Size(700, 400)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtWord As System.Windows.Forms.TextBox
    Friend WithEvents lstWord As System.Windows.Forms.ListView
    Friend WithEvents lstMeaning As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

End Class
