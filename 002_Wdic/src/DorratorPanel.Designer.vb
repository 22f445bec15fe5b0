Partial Class DorratorPanel
    Inherits System.Windows.Forms.Panel

    'NOTE: The following procedure is required by the component designer
    'It can be modified using the component designer.
    'Do not modify it using the code editor.

    Friend WithEvents Label1 As System.Windows.Forms.Label

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'BODY
        '
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ResumeLayout(False)

    End Sub
End Class
