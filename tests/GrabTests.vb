''' <summary>
''' Tests Grab on IGrabForm end to end. StandInIPod lays the music folder, a search fills the grid,
''' and reflection sets the save location. Title cells are then selected, Grab is clicked and the
''' target folder's file names are compared. Selection and rename settings must be in place before
''' each click, and copies are deleted between modes so each assertion sees one grab.
''' </summary>
Public Class GrabTests

    ' Selects the Title cells of the rows whose file name is listed, clicks Grab... and returns the
    ' names of the files in the target folder.
    Private Shared Function Grab(ByVal form As IGrab.IGrabForm, ByVal grid As DataGridView, ByVal target As String, ByVal ParamArray fileNames As String()) As String()
        grid.ClearSelection()
        For Each row As DataGridViewRow In grid.Rows
            ' Column 2 holds the file name and column 0 the title, so a row is picked by name but
            ' only its Title cell is selected.
            row.Cells(0).Selected = fileNames.Contains(CStr(row.Cells(2).Value))
        Next
        CType(form.Controls.Find("GrabMusicButton", True)(0), Button).PerformClick()
        ' Sorting gives the expected arrays one fixed order, whatever order the folder lists its
        ' files in.
        Return Directory.GetFiles(target).Select(Function(copied) Path.GetFileName(copied)).OrderBy(Function(name) name).ToArray()
    End Function

    Private Shared Sub Mode(ByVal form As IGrab.IGrabForm, ByVal rename As Boolean, Optional ByVal radioName As String = "TAMusicRadioButton")
        CType(form.Controls.Find("RenameMusicCheckBox", True)(0), CheckBox).Checked = rename
        CType(form.Controls.Find(radioName, True)(0), RadioButton).Checked = True
    End Sub

    ' The Save dialog is modal: the location it would choose is set directly.
    Private Shared Sub ChooseLocation(ByVal form As IGrab.IGrabForm, ByVal target As String)
        ' Writing the form's private instance field makes the next Grab click copy into target
        ' without showing the dialog.
        GetType(IGrab.IGrabForm).GetField("GrabMusicLocation", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(form, target)
    End Sub

    <Fact>
    Public Sub GrabCopiesSelectedSongsNamedAsChosenAndSkipsExistingTargets()
        ' The trailing separator lets target & name form a path inside the folder, as the checks
        ' below need.
        Dim target As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(target)
        Try
            Using iPod As New StandInIPod(), form As New IGrab.IGrabForm()
                form.Show()
                Dim grid As DataGridView = StandInIPod.Search(form)
                ChooseLocation(form, target)
                Dim all As String() = {"AAAA.mp3", "BBBB.MP3", "CCCC.mp3", "DDDD.mp3"}

                Mode(form, False)
                ' Without renaming each file keeps its own name, extension case included, so
                ' BBBB.MP3 stays upper case.
                Assert.Equal({"BBBB.MP3", "CCCC.mp3", "DDDD.mp3"}, Grab(form, grid, target, "BBBB.MP3", "CCCC.mp3", "DDDD.mp3"))
                Array.ForEach(Directory.GetFiles(target), AddressOf File.Delete)

                ' A bad title is blanked; under Title.ext the original name is used instead.
                Mode(form, True, "TAMusicRadioButton")
                ' Under Title - Artist, DDDD.mp3's title Either/Or cannot be a file name, so the
                ' copy becomes " - Slash Band.mp3". CCCC.mp3 has no tags and takes both fallback
                ' texts.
                Assert.Equal({" - Slash Band.mp3", "Morning Light - The Testers.mp3", "NO TITLE FOUND - NO ARTIST FOUND.mp3", "Second Hand - Vinyl Crew.MP3"}, Grab(form, grid, target, all))
                Array.ForEach(Directory.GetFiles(target), AddressOf File.Delete)

                Mode(form, True, "ATMusicRadioButton")
                ' Artist - Title swaps each pair, so the blank title now leaves "Slash Band -
                ' .mp3".
                Assert.Equal({"NO ARTIST FOUND - NO TITLE FOUND.mp3", "Slash Band - .mp3", "The Testers - Morning Light.mp3", "Vinyl Crew - Second Hand.MP3"}, Grab(form, grid, target, all))
                Array.ForEach(Directory.GetFiles(target), AddressOf File.Delete)

                File.WriteAllText(target & "Morning Light.mp3", "kept")
                Mode(form, True, "TMusicRadioButton")
                ' AAAA.mp3's copy is skipped because its name is taken, so only one Morning
                ' Light.mp3 is listed. The blank title falls back to DDDD.mp3.
                Assert.Equal({"DDDD.mp3", "Morning Light.mp3", "NO TITLE FOUND.mp3", "Second Hand.MP3"}, Grab(form, grid, target, all))
                Assert.Equal("kept", File.ReadAllText(target & "Morning Light.mp3"))
            End Using
        Finally
            Directory.Delete(target, True)
        End Try
    End Sub

    <Fact>
    Public Sub GrabWithNoLocationChosenCopiesNothing()
        Using iPod As New StandInIPod(), form As New IGrab.IGrabForm()
            form.Show()
            Dim grid As DataGridView = StandInIPod.Search(form)
            ' Every cell is selected, but no location was chosen, so the form's field keeps its
            ' initial value.
            grid.SelectAll()
            CType(form.Controls.Find("GrabMusicButton", True)(0), Button).PerformClick()
            ' The default "C:\" does not exist here: a copy would land in the current folder.
            Assert.Empty(Directory.GetFiles(Environment.CurrentDirectory, "C:*"))
        End Using
    End Sub

    <Fact>
    Public Sub ClicksDuringASearchOrGrabChangeNothing()
        Dim target As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(target)
        Try
            Using iPod As New StandInIPod(), form As New IGrab.IGrabForm()
                form.Show()
                ChooseLocation(form, target)
                Dim search As Button = CType(form.Controls.Find("SearchMusicButton", True)(0), Button)
                Dim grab As Button = CType(form.Controls.Find("GrabMusicButton", True)(0), Button)

                ' Clicks queued now run at the first DoEvents of the search or grab; EndInvoke rethrows
                ' what the queued grab threw.
                Dim grabbing As IAsyncResult = form.BeginInvoke(New Action(AddressOf grab.PerformClick))
                ' The search is queued as well, so both queued clicks wait behind the search
                ' started next.
                form.BeginInvoke(New Action(AddressOf search.PerformClick))
                Dim grid As DataGridView = StandInIPod.Search(form)
                form.EndInvoke(grabbing)
                ' Four rows show the queued search left the grid as it was, and the empty folder
                ' shows the queued grab copied nothing.
                Assert.Equal(4, grid.Rows.Count)
                Assert.Empty(Directory.GetFiles(target))

                grid.SelectAll()
                ' This time the search is queued while a grab of all four rows runs, and the grab
                ' must still copy every file.
                form.BeginInvoke(New Action(AddressOf search.PerformClick))
                grab.PerformClick()
                Assert.Equal(4, Directory.GetFiles(target).Length)
            End Using
        Finally
            Directory.Delete(target, True)
        End Try
    End Sub

End Class
