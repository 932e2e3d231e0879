Public Class clsFunctions
    ''' <summary>
    ''' True when the path names an existing file; a folder or an invalid path gives False.
    ''' </summary>
    Public Shared Function FileExists(vPath As String) As Boolean
        Return IO.File.Exists(vPath)
    End Function
End Class
