Imports System.IO

''' <summary>
''' Shared helpers for the data managers and forms: names in XML files, escaped text, file lookups
''' in folders, the About link, and opening a folder or address in the shell.
''' </summary>
Public Class DataManager

    Private Const SITE_LINK As String = "http://www.owl-clock-site.example"

    ''' <summary>
    ''' Reduces a name in place to its letters and digits, so "repeat-mode", "Location-X" and
    ''' "background_color" become "repeatmode", "LocationX" and "backgroundcolor".
    ''' </summary>
    Public Shared Sub RemoveSpecialCharacters(ByRef s As String)
        Dim kept As New System.Text.StringBuilder
        For Each c As Char In s
            If Char.IsLetterOrDigit(c) Then kept.Append(c)
        Next
        s = kept.ToString
    End Sub

    ''' <summary>
    ''' With escape False, each "\n" written in Tags and language files becomes a line break; with
    ''' escape True, line breaks become "\n" again, so texts round-trip through the files.
    ''' </summary>
    Public Shared Function ReplaceEscapedCharacters(ByVal text As String, ByVal escape As Boolean) As String
        If escape Then
            Return text.Replace(vbCrLf, "\n").Replace(vbLf, "\n")
        Else
            Return text.Replace("\n", vbCrLf)
        End If
    End Function

    ''' <summary>
    ''' The full path of the first of names that is a file in folder; "" when there is none.
    ''' </summary>
    Public Shared Function GetAcceptablePath(ByVal folder As String, ByVal names() As String) As String
        For Each name As String In names
            Dim candidate As String = Path.Combine(folder, name)
            If File.Exists(candidate) Then Return candidate
        Next
        Return ""
    End Function

    ''' <summary>
    ''' The names, not the paths, of the folder's files, in name order.
    ''' </summary>
    Public Shared Function GetFilesFromPath(ByVal folder As String) As ArrayList
        Dim names As New ArrayList
        For Each file As String In Directory.GetFiles(folder)
            names.Add(Path.GetFileName(file))
        Next
        names.Sort()
        Return names
    End Function

    ''' <summary>
    ''' Copies a folder with its subfolders. A file that already exists in dest is replaced only
    ''' when overwrite is True.
    ''' </summary>
    Public Shared Sub CopyDirectory(ByVal source As String, ByVal dest As String, ByVal overwrite As Boolean)
        Directory.CreateDirectory(dest)
        For Each file As String In Directory.GetFiles(source)
            Dim target As String = Path.Combine(dest, Path.GetFileName(file))
            If overwrite OrElse Not IO.File.Exists(target) Then IO.File.Copy(file, target, True)
        Next
        For Each folder As String In Directory.GetDirectories(source)
            CopyDirectory(folder, Path.Combine(dest, Path.GetFileName(folder)), overwrite)
        Next
    End Sub

    ''' <summary>
    ''' (0) the address the About link opens, (1) the link's text.
    ''' </summary>
    Public Shared Function GetLinkPatch() As String()
        Return New String() {SITE_LINK, SITE_LINK}
    End Function

    ''' <summary>
    ''' Opens a folder or an address as the shell does. On Unix it starts xdg-open with it, since
    ''' Mono's Process.Start does not hand such a target on.
    ''' </summary>
    Public Shared Sub OpenInShell(ByVal target As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & target & """")
        Else
            Process.Start(target)
        End If
    End Sub

End Class
