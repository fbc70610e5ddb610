''' <summary>
''' The folders of the privacy areas, laid out as on Windows, and their deletion.
''' </summary>
Module cleanerengine
    ''' <summary>
    ''' Asked of the system on every use, so each path built from it follows the current user's
    ''' roaming folder.
    ''' </summary>
    Private ReadOnly Property AppData As String
        Get
            Return Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        End Get
    End Property

    Private ReadOnly Property LocalAppData As String
        Get
            Return Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        End Get
    End Property

    ''' <summary>
    ''' This is the folder that holds all the Firefox profiles, so DelFirefox empties every profile,
    ''' not just one.
    ''' </summary>
    Public Function GetFirefoxFiles() As String
        Return LocalAppData & "\Mozilla\Firefox\Profiles"
    End Function

    Public Function GetGoogleChromeFiles() As String
        ' Only the Default profile's cache is covered; any other Chrome profile is left alone.
        Return LocalAppData & "\Google\Chrome\User Data\Default\Cache"
    End Function

    Public Function GetCookiesFiles() As String
        Return AppData & "\Microsoft\Windows\Cookies"
    End Function

    Public Function GetHistoryFiles() As String
        Return LocalAppData & "\Microsoft\Windows\History"
    End Function

    ''' <summary>
    ''' Deletes every file in the folder and its subfolders. A missing folder throws.
    ''' </summary>
    Private Sub DelAll(ByVal folder As String)
        ' GetFiles collects the whole list before the first delete. Only files go, and the folders
        ' remain. A locked or read-only file throws out of the loop, so the files after it stay.
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(folder, FileIO.SearchOption.SearchAllSubDirectories)
            File.Delete(foundFile)
        Next
    End Sub

    Public Sub DelHistory()
        DelAll(GetHistoryFiles)
    End Sub

    Public Sub DelRecent()
        ' Recent has no Get function here; its path is built inline from the roaming folder, next
        ' to the Cookies folder.
        DelAll(AppData & "\Microsoft\Windows\Recent")
    End Sub

    Public Sub DelCookies()
        DelAll(GetCookiesFiles)
    End Sub

    Public Sub DelFirefox()
        DelAll(GetFirefoxFiles)
    End Sub

    Public Sub DelGoogleChrome()
        DelAll(GetGoogleChromeFiles)
    End Sub
End Module
