Module Module1
    ''' <summary>
    ''' Holds the minute at first, then the saved file name.
    ''' </summary>
    Public a1 As String
    Public a2 As String
    ' 変換タイプ
    Public f As Integer = 1
End Module
