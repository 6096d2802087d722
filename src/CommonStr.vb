Module CommonStr
    ''' <summary>
    ''' Returns Text with every string of Banish, separated by Delimiter, taken out.
    ''' </summary>
    Public Function Banishies(ByVal Text As String, ByVal Banish As String, ByVal Delimiter As String) As String
        For Each S As String In Split(Banish, Delimiter)
            If S <> "" Then Text = Replace(Text, S, "")
        Next
        Return Text
    End Function
End Module
