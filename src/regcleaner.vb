''' <summary>
''' Shows the registry problems that the last scan listed: the missing file, the section and the
''' code.
''' </summary>
Public Class regcleaner

End Class
