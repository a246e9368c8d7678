''' <summary>
''' Tests the Search iPod button: one grid row per mp3 in the laid folder, giving title, artist and
''' file name, with fallbacks for a file without tags.
''' </summary>
Public Class SearchTests

    <Fact>
    Public Sub SearchListsEachMp3WithItsTagsAndFallbacks()
        Using iPod As New StandInIPod(), form As New IGrab.IGrabForm()
            form.Show()
            Dim grid As DataGridView = StandInIPod.Search(form)
            ' Each row is joined as title|artist|name and sorted, so the grid's row order does not
            ' matter.
            Dim rows = grid.Rows.Cast(Of DataGridViewRow).Select(Function(row) String.Join("|", row.Cells(0).Value, row.Cells(1).Value, row.Cells(2).Value)).OrderBy(Function(row) row)
            Assert.Equal({
                "Either/Or|Slash Band|DDDD.mp3",
                "Morning Light|The Testers|AAAA.mp3",
                "NO TITLE FOUND|NO ARTIST FOUND|CCCC.mp3",
                "Second Hand|Vinyl Crew|BBBB.MP3"}, rows)
        End Using
    End Sub

    <Fact>
    Public Sub SearchWithNoMusicFolderListsNothing()
        Using form As New IGrab.IGrabForm()
            form.Show()
            ' With no StandInIPod there is no iPod_Control folder below the startup path.
            Assert.Empty(StandInIPod.Search(form).Rows)
        End Using
    End Sub

End Class
