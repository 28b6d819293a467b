''' <summary>
''' Shared state for Form1: output file name parts and conversion type.
''' </summary>
Module Module1
    Public fileName As String
    Public dateText As String
    ' 変換タイプ
    Public conversionType As Integer = 1
End Module
