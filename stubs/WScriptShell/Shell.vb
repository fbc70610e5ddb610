' Stand-in for the Windows Script Host's WScript.Shell object, which has no COM here:
' CreateObject("WScript.Shell") finds this class by its ProgId when the DLL lies beside the exe.
' It holds only what the program calls: CreateShortcut(path).TargetPath, read from the .lnk file
' itself as the Shell Link format lays it out.
Namespace WScript
    <System.Runtime.InteropServices.ProgId("WScript.Shell")>
    Public Class Shell
        Public Function CreateShortcut(ByVal path As String) As Shortcut
            Return New Shortcut(path)
        End Function
    End Class

    Public Class Shortcut
        ''' <summary>
        ''' The LinkInfo's local base path followed by its common path suffix; empty when the link
        ''' has no local path.
        ''' </summary>
        Public ReadOnly Property TargetPath As String = ""

        Friend Sub New(ByVal path As String)
            Dim b As Byte() = File.ReadAllBytes(path)
            Dim flags As Integer = BitConverter.ToInt32(b, 20)
            ' The header's size is its first field; a LinkTargetIDList (flag 1) follows it,
            ' prefixed by its own size.
            Dim pos As Integer = BitConverter.ToInt32(b, 0)
            If (flags And 1) <> 0 Then
                pos = pos + 2 + BitConverter.ToUInt16(b, pos)
            End If
            ' HasLinkInfo (flag 2), and in it VolumeIDAndLocalBasePath (flag 1).
            If (flags And 2) <> 0 AndAlso (BitConverter.ToInt32(b, pos + 8) And 1) <> 0 Then
                TargetPath = Text(b, pos + BitConverter.ToInt32(b, pos + 16)) & Text(b, pos + BitConverter.ToInt32(b, pos + 24))
            End If
        End Sub

        Private Shared Function Text(ByVal b As Byte(), ByVal start As Integer) As String
            Return Encoding.Default.GetString(b, start, Array.IndexOf(b, CByte(0), start) - start)
        End Function
    End Class
End Namespace
