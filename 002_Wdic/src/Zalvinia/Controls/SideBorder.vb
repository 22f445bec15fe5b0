' Defines which vertical sides of a control carry a border.
Namespace Zalvinia.Controls
Public Enum SideBorder
    None
    Right
    Left
    ''' <summary>
    ''' Both means the left and right borders together.
    ''' </summary>
    Both
End Enum
End Namespace
