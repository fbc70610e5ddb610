Friend NotInheritable Class SafeNativeMethods
    ''' <summary>
    ''' Returns the handle of the icon at the given index in an exe, dll or ico file.
    ''' </summary>
    Friend Declare Auto Function ExtractIcon Lib "shell32.dll" (ByVal hInst As IntPtr, ByVal lpszExeFileName As String, ByVal nIconIndex As Integer) As IntPtr
    ''' <summary>
    ''' Frees an icon handle that ExtractIcon returned.
    ''' </summary>
    Friend Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean
End Class
