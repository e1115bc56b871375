''' <summary>
''' The state that Main, SelfService and the other forms share.
''' </summary>
Friend Module Globals
    ' The program's folder, set at start.
    Public startPath As String = String.Empty
    ' The licence type that VerifyKey reads from the stored key. Empty means unregistered.
    Public licenseType As String = String.Empty
    ' File length -> paths of the scanned files of that length.
    Public ScannedResult As New Dictionary(Of Long, List(Of String))
    ' "length[.NNN]" -> paths of identical files.
    Public ComparedResult As New Dictionary(Of String, List(Of String))
    ' The groups shown in the result, largest first.
    Public finalResult As New SortedDictionary(Of String, List(Of String))(New DescComparer())
    ' Set by Main before Result opens, so that Result loads a saved file.
    Public loadFromMain As Boolean
    Public scannedFolders As Long
    Public scannedFiles As Long
    Public scannedSize As Long
    Public dupSize As Long
    ' The drive roots chosen in DrivesSelector.
    Public selectedDrives As New List(Of String)
    ' Every extension of My.Settings.types, as ".ext.ext.".
    Public allAudioExts As String = "."
End Module

''' <summary>
''' Orders group keys ("4096", "4096.001") as byte sizes, largest first.
''' </summary>
Friend Class DescComparer
    Implements IComparer(Of String)

    Public Function Compare(ByVal x As String, ByVal y As String) As Integer Implements IComparer(Of String).Compare
        Dim order As Integer = Val(y).CompareTo(Val(x))
        If order = 0 Then order = String.CompareOrdinal(y, x)
        Return order
    End Function
End Class
