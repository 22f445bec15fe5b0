Option Strict Off
Option Explicit On

Partial Public Class ConverterEngine
    
    'Event for word conversion in lower level
    Public Event onConvertWord As ConverterEngine.onConvertWordEventHandler

    ''' <summary>
    ''' Lookup tables, each a two-dimensional array mapping characters between two encodings.
    ''' </summary>
    Protected nAA_DL_UNI(,) As Object
    ''' <summary>
    ''' Holds String elements, unlike the Object tables around it.
    ''' </summary>
    Protected FMAbhaya(,) As String
    Protected Kaputa_Uni(,) As Object
    Protected Bamini_Uni(,) As Object
    Protected nUNIDL(,) As Object
    Protected Uni_Kaputa(,) As Object
    Protected Uni_Tipitaka_Sinhala1(,) As Object
    Protected Uni_Bamini(,) As Object

End Class
