Friend Class Component1
  Inherits System.ComponentModel.Component

  'Required by the Component Designer
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' The container must not be Nothing, since it is used without a check. It then disposes this
  ''' component together with itself.
  ''' </summary>
  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New(ByVal Container As System.ComponentModel.IContainer)
    MyClass.New()

    'Required for Windows.Forms Class Composition Designer support
    Container.Add(Me)
  End Sub

  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
    MyBase.New()

    'This call is required by the Component Designer.
    InitializeComponent()

  End Sub

  'Component overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      ' Contained components are released only on explicit disposal. The base class is disposed on
      ' both paths.
      If disposing AndAlso components IsNot Nothing Then
          components.Dispose()
      End If
      MyBase.Dispose(disposing)
  End Sub

  'NOTE: The following procedure is required by the Component Designer
  'It can be modified using the Component Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
      components = New System.ComponentModel.Container
  End Sub

End Class
