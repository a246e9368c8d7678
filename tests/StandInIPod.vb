' The forms of the tests share one display: run them one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Lays a copy of the stand-in iPod's iPod_Control folder (stubs/ipod) below Application.StartupPath,
' where the program looks for its music folder, and removes it again when disposed.
Public Class StandInIPod
    Implements IDisposable

    Private ReadOnly laidFolder As String = Path.Combine(Application.StartupPath, "iPod_Control")

    Public Sub New()
        Dim source As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "ipod", "iPod_Control"))
        For Each song As String In Directory.GetFiles(source, "*", SearchOption.AllDirectories)
            Dim target As String = laidFolder & song.Substring(source.Length)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(song, target, True)
        Next
    End Sub

    ' Clicks Search iPod on the shown form and returns its grid.
    Public Shared Function Search(ByVal form As IGrab.IGrabForm) As DataGridView
        CType(form.Controls.Find("SearchMusicButton", True)(0), Button).PerformClick()
        Return CType(form.Controls.Find("SongsDataView", True)(0), DataGridView)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(laidFolder, True)
    End Sub

End Class
