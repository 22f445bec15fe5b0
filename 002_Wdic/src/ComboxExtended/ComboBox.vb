' Provides a ComboBox that draws a small image before each entry's text. ComboBoxItem pairs a
' string with an image. ComboCollection forwards add, insert, remove and lookup calls to the
' ComboBox's own item list. ImagedComboBox links the two in its constructor and paints every entry
' itself in OnDrawItem. Items added through the shadowed Items property land in the base list, so
' the base control selects and measures them, while OnDrawItem reads them back as ComboBoxItem.
Namespace ComboxExtended

  <Serializable()> _
  Public Class ComboBoxItem
    Private _value As String
    Private _image As Image

    Public Property Value() As String
      Get
        Return _value
      End Get
      Set(ByVal value As String)
        _value = value
      End Set
    End Property

    Public Property Image() As Image
      Get
        Return _image
      End Get
      Set(ByVal value As Image)
        _image = value
      End Set
    End Property

    Public Sub New()
      MyBase.New()
      _value = String.Empty
      ' A 1x1 bitmap rather than Nothing keeps Image non-null for items built without one.
      _image = New Bitmap(1, 1)
    End Sub

    Public Sub New(ByVal value As Object)
      _value = value
      _image = New Bitmap(1, 1)
    End Sub

    Public Sub New(ByVal value As String, ByVal image As Image)
      _value = value
      _image = image
    End Sub

    Public Overrides Function ToString() As String
      Return _value.ToString
    End Function
  End Class

  Public Class ComboCollection(Of TComboBoxItem)
    Inherits System.Collections.CollectionBase

    Public UpdateItems As EventHandler

    ''' <summary>
    ''' Assigned by ImagedComboBox's constructor to the base ComboBox's item list; every member
    ''' below goes through it, so it must be set before first use.
    ''' </summary>
    Private m_ItemsBase As ComboBox.ObjectCollection
    Public Property ItemsBase() As ComboBox.ObjectCollection
      Get
        Return Me.m_ItemsBase
      End Get
      Set(ByVal value As ComboBox.ObjectCollection)
        Me.m_ItemsBase = value
      End Set
    End Property


    Default Public Property Item(ByVal index As Integer) As ComboBoxItem
      Get
        ' Each item in the base list must be a ComboBoxItem, or DirectCast throws
        ' InvalidCastException.
        Return DirectCast(Me.ItemsBase(index), ComboBoxItem)
      End Get
      Set(ByVal value As ComboBoxItem)
        Me.ItemsBase(index) = value
      End Set
    End Property

    Public Overloads Function Add(ByVal value As ComboBoxItem) As Integer
      Return Me.ItemsBase.Add(value)
    End Function

    Public Function IndexOf(ByVal value As ComboBoxItem) As Integer
      Return Me.ItemsBase.IndexOf(value)
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As ComboBoxItem)
      Me.ItemsBase.Insert(index, value)
    End Sub


    Public Sub Remove(ByVal value As ComboBoxItem)
      Me.ItemsBase.Remove(value)
    End Sub

    Public Function Contains(ByVal value As ComboBoxItem) As Boolean
      Return Me.ItemsBase.Contains(value)
    End Function

  End Class
  ''' <summary>
  ''' An owner-drawn ComboBox that draws each ComboBoxItem's image before its text.
  ''' </summary>
  Public Class ImagedComboBox
    Inherits ComboBox
    Private m_Items As New ComboCollection(Of ComboBoxItem)

    Public Sub New()
      Me.DrawMode = DrawMode.OwnerDrawFixed
      ' Must run before any item is added, because the collection keeps no list of its own; from
      ' here on, Items and MyBase.Items share one list.
      m_Items.ItemsBase = MyBase.Items
    End Sub

    Public Shadows ReadOnly Property Items() As ComboCollection(Of ComboBoxItem)
      Get
        Return m_Items
      End Get
    End Property

    ''' <summary>
    ''' Windows opens the list at least as wide as the box; Mono takes DropDownWidth as it is.
    ''' </summary>
    Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
      ' For example, a 150-pixel box with DropDownWidth 100 gets 150, while a DropDownWidth of 200
      ' stays 200.
      DropDownWidth = Math.Max(DropDownWidth, Width)
      MyBase.OnHandleCreated(e)
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
      e.DrawBackground()
      ' Index is -1 when there is no entry to paint; then only the background and focus rectangle
      ' are drawn.
      If e.Index >= 0 Then
        Dim item As ComboBoxItem = m_Items(e.Index)
        ' The image is a square two pixels shorter than the row: an 18-pixel row gives a 16x16
        ' image at Left+1, Top+1, and the text starts at Left+20.
        Dim side As Integer = e.Bounds.Height - 2
        If item.Image IsNot Nothing Then e.Graphics.DrawImage(item.Image, e.Bounds.Left + 1, e.Bounds.Top + 1, side, side)
        ' The text keeps this indent even when the item has no image, so entries stay aligned.
        TextRenderer.DrawText(e.Graphics, item.ToString, e.Font, New Point(e.Bounds.Left + side + 4, e.Bounds.Top), e.ForeColor)
      End If
      e.DrawFocusRectangle()
      MyBase.OnDrawItem(e)
    End Sub
  End Class
End Namespace
