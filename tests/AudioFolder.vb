''' <summary>
''' A temporary folder of audio files: two identical pairs of different sizes (b.wav with b2.wav,
''' a.mp3 with copy/a.mp3), a same-length file that differs (c.mp3) and a pair of an unchecked type.
''' </summary>
Friend Class AudioFolder
    Implements IDisposable

    Friend ReadOnly Path As String = IO.Path.Combine(IO.Path.GetTempPath(), "dmf-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Write("b.wav", 20000, 1)
        Write("b2.wav", 20000, 1)
        Write("a.mp3", 2000, 2)
        Write("copy/a.mp3", 2000, 2)
        Write("c.mp3", 2000, 3)
        Write("d.xyz", 50, 4)
        Write("d2.xyz", 50, 4)
    End Sub

    ''' <summary>Writes a file of length bytes whose content depends on seed; gives its path.</summary>
    Friend Function Write(ByVal name As String, ByVal length As Integer, ByVal seed As Integer) As String
        Dim bytes(length - 1) As Byte
        For i As Integer = 0 To length - 1
            bytes(i) = CByte((i * seed + seed) Mod 251)
        Next
        Dim file As String = IO.Path.Combine(Path, name)
        Directory.CreateDirectory(IO.Path.GetDirectoryName(file))
        IO.File.WriteAllBytes(file, bytes)
        Return file
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Path, True)
    End Sub
End Class
