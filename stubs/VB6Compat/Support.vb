' Stand-in for Microsoft.VisualBasic.Compatibility.VB6 (the VB6 compatibility library), which is
' not to be had here: only the twip/pixel conversions the program calls, at the screen's DPI.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        Private Function DpiY() As Single
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromHwnd(System.IntPtr.Zero)
                Return g.DpiY
            End Using
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            Return Y * DpiY() / 1440.0
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            Return Y * 1440.0 / DpiY()
        End Function

    End Module

End Namespace
