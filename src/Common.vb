Module Common
    ''' <summary>
    ''' Returns Value as text, padded on the left with Fill up to Width characters (7, "0", 2 gives "07").
    ''' </summary>
    Public Function Get_ReedNum(ByVal Value As Long, ByVal Fill As String, ByVal Width As Integer) As String
        Return Value.ToString.PadLeft(Width, CChar(Fill))
    End Function
    ''' <summary>
    ''' Returns the program's version as text.
    ''' </summary>
    Public Function Application_GetVersion() As String
        Return My.Application.Info.Version.ToString
    End Function
End Module
