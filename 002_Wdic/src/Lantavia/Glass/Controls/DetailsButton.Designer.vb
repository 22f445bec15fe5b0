Namespace Lantavia.Glass.Controls

  Partial Class DetailsButton
    Inherits System.Windows.Forms.Button

    Private Sub InitializeComponent()
      Me.lblTiltle = New System.Windows.Forms.Label()
      Me.lblSubTitle = New System.Windows.Forms.Label()
      Me.SuspendLayout()
      '
      'lblTiltle
      '
      Me.lblTiltle.AutoSize = True
      Me.lblTiltle.Location = New System.Drawing.Point(0, 0)
      Me.lblTiltle.Name = "lblTiltle"
      Me.lblTiltle.Size = New System.Drawing.Size(100, 23)
      Me.lblTiltle.TabIndex = 0
      Me.lblTiltle.Text = "Label1"
      '
      'lblSubTitle
      '
      Me.lblSubTitle.AutoSize = True
      Me.lblSubTitle.Location = New System.Drawing.Point(0, 0)
      Me.lblSubTitle.Name = "lblSubTitle"
      Me.lblSubTitle.Size = New System.Drawing.Size(100, 23)
      Me.lblSubTitle.TabIndex = 0
      Me.lblSubTitle.Text = "Label1"
      Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblTiltle As System.Windows.Forms.Label
    Friend WithEvents lblSubTitle As System.Windows.Forms.Label
  End Class
End Namespace
