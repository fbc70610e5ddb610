Module Utils
    ''' <summary>
    ''' True when the file exists once the environment variables in the path, such as
    ''' %SystemRoot%, are expanded.
    ''' </summary>
    Public Function FileExists(ByVal path As String) As Boolean
        Return File.Exists(Environment.ExpandEnvironmentVariables(path))
    End Function
End Module
