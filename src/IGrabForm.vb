' Lists the MP3 files found under a folder named "music" below the program's startup folder in a
' grid, and copies the rows the user selects to a target folder, optionally renaming them from
' their ID3 tags. Search fills the grid with title, artist and file name. A second pass then fills
' musicFilesLocations so that slot N holds the full path of grid row N, and Grab reads each path
' through that pairing. Browse sets the target folder, which must end in a separator because every
' target path is built by concatenation. The helper functions split paths by hand and read tags
' from ID3v2 first, then ID3v1.
#Region " Imports "

Imports IdSharp.Tagging.ID3v1
Imports IdSharp.Tagging.ID3v2
Imports System.IO

#End Region

Public Class IGrabForm

#Region " Variables Declaration "

    ''' <summary>
    ''' Set by GetFolderLocation and read by the search handler as the root whose subfolders are
    ''' scanned.
    ''' </summary>
    Private foundFolderLocation As String = ""
    ''' <summary>
    ''' Full paths of the listed MP3 files, indexed in step with the grid rows.
    ''' </summary>
    Private musicFilesLocations As String()
    Private startupPath As String = Application.StartupPath
    ''' <summary>
    ''' Target folder for copies, always ending in a separator, for example "C:\Out\".
    ''' </summary>
    Private GrabMusicLocation As String = "C:\"

#End Region

#Region " Events "

    Private Sub SearchMusicButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchMusicButton.Click
        'Clear Gridview
        SongsDataView.Rows.Clear()

        'Proceed
        SearchingMusicLabel.Visible = True
        ' If no folder named "music" exists below the startup path, foundFolderLocation keeps its
        ' previous value. While it is still empty there is nothing to list.
        GetFolderLocation("music", Application.StartupPath)
        If foundFolderLocation = "" Then
            SearchingMusicLabel.Visible = False
            Exit Sub
        End If

        ' Search and Grab stay off until the grid rows and their paths are both filled.
        SearchMusicButton.Enabled = False
        GrabMusicButton.Enabled = False

        ' Only files directly inside each first-level subfolder of the found folder are scanned;
        ' deeper folders are not.
        Dim iPodArtistFolders As String() = Directory.GetDirectories(foundFolderLocation)
        For Each iPodArtistFolder As String In iPodArtistFolders
            Dim iPodArtistSongs As String() = Directory.GetFiles(iPodArtistFolder)
            For Each iPodArtistSong As String In iPodArtistSongs
                If isMP3File(iPodArtistSong) Then
                    Dim row As String() = {GetMP3Title(iPodArtistSong), GetMP3Artist(iPodArtistSong), GetName(iPodArtistSong)}
                    SongsDataView.Rows.Add(row)
                    ' DoEvents repaints the form during the scan.
                    Application.DoEvents()
                End If
            Next
        Next

        ' ReDim takes an upper bound, so the array has one more slot than there are rows, and the
        ' last slot stays Nothing.
        ReDim musicFilesLocations(SongsDataView.Rows.Count)
        Dim counter As Integer = 0
        ' This repeats the first walk with the same filter in the same order, so the paths line up
        ' with the rows as long as the folders have not changed between the passes.
        For Each iPodArtistFolder As String In iPodArtistFolders
            Dim iPodArtistSongs As String() = Directory.GetFiles(iPodArtistFolder)
            For Each iPodArtistSong As String In iPodArtistSongs
                ' The counter advances only for the files stored, keeping slot N on grid row N.
                If isMP3File(iPodArtistSong) Then
                    musicFilesLocations(counter) = iPodArtistSong
                    counter += 1
                End If
                Application.DoEvents()
            Next
        Next

        SearchMusicButton.Enabled = True
        GrabMusicButton.Enabled = True
        SearchingMusicLabel.Visible = False
    End Sub

    Private Sub BrowseMusicButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseMusicButton.Click
        Dim browseFile As New SaveFileDialog
        browseFile.Title = "Location to place files..."
        browseFile.FileName = "browse to location"
        If browseFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' GetPath keeps the trailing separator, for example "C:\Out\browse to location" gives
            ' "C:\Out\". Every target path is built by plain concatenation and relies on that
            ' separator.
            LocationTextBox.Text = GetPath(browseFile.FileName)
            GrabMusicLocation = LocationTextBox.Text
        End If
    End Sub

    Private Sub GrabMusicButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrabMusicButton.Click
        ' Returns silently when the target folder does not exist.
        If Not Directory.Exists(GrabMusicLocation) Then Exit Sub

        Dim songTitle As String = ""
        Dim songArtist As String = ""
        Dim invalidChar As Char
        Dim titleIsSafe As Boolean = True
        Dim artistIsSafe As Boolean = True
        Dim songLocation As String = ""
        GrabbingMusicLabel.Visible = True
        ' A search during the grab would clear the rows and their selection.
        SearchMusicButton.Enabled = False

        For index As Integer = 0 To SongsDataView.Rows.Count - 1
            ' The path is read before the selection test; the extra array slot keeps every row
            ' index in range.
            songLocation = musicFilesLocations(index)

            ' A row counts as chosen only when its first cell is selected.
            If Not SongsDataView.Item(0, index).Selected Then GoTo nextFile

            ' When renaming is off, the file is copied under its original name.
            If RenameMusicCheckBox.Checked = True Then
                songTitle = GetMP3Title(musicFilesLocations(index))
                songArtist = GetMP3Artist(musicFilesLocations(index))
                titleIsSafe = True
                artistIsSafe = True

                'Only Title
                If TMusicRadioButton.Checked = True Then
                    For Each invalidChar In Path.GetInvalidFileNameChars
                        If songTitle.IndexOf(invalidChar) <> -1 Then
                            titleIsSafe = False
                        End If
                        Application.DoEvents()
                    Next

                    ' Title "Song" on "C:\a\x.mp3" gives "C:\Out\Song.mp3". A title containing an
                    ' invalid character falls back to the original name. A tagless file is named
                    ' with the placeholder text from GetMP3Title.
                    If titleIsSafe = True Then
                        ' An existing target is never overwritten; that file is simply skipped.
                        If Not File.Exists(GrabMusicLocation & songTitle & "." & GetExtension(songLocation)) Then
                            File.Copy(songLocation, GrabMusicLocation & songTitle & "." & GetExtension(songLocation))
                        End If
                    Else
                        If Not File.Exists(GrabMusicLocation & GetName(songLocation)) Then
                            File.Copy(songLocation, GrabMusicLocation & GetName(songLocation))
                        End If
                    End If
                End If

                If TAMusicRadioButton.Checked Or ATMusicRadioButton.Checked Then
                    'Make foldername and filename safe
                    For Each invalidChar In Path.GetInvalidFileNameChars
                        If songTitle.IndexOf(invalidChar) <> -1 Then
                            titleIsSafe = False
                        End If
                        If songArtist.IndexOf(invalidChar) <> -1 Then
                            artistIsSafe = False
                        End If

                        Application.DoEvents()
                    Next

                    ' An unsafe part is dropped rather than cleaned, so artist "A" with an unsafe
                    ' title gives "A - .mp3".
                    If titleIsSafe = False Then songTitle = ""
                    If artistIsSafe = False Then songArtist = ""

                    ' Only when both parts are unusable does the original file name serve as the
                    ' target.
                    If songArtist = "" And songTitle = "" Then
                        If Not File.Exists(GrabMusicLocation & GetName(songLocation)) Then
                            File.Copy(songLocation, GrabMusicLocation & GetName(songLocation))
                        End If
                    Else
                        If ATMusicRadioButton.Checked Then
                            If Not File.Exists(GrabMusicLocation & songArtist & " - " & songTitle & "." & GetExtension(songLocation)) Then
                                File.Copy(songLocation, GrabMusicLocation & songArtist & " - " & songTitle & "." & GetExtension(songLocation))
                            End If
                        End If

                        If TAMusicRadioButton.Checked Then
                            If Not File.Exists(GrabMusicLocation & songTitle & " - " & songArtist & "." & GetExtension(songLocation)) Then
                                File.Copy(songLocation, GrabMusicLocation & songTitle & " - " & songArtist & "." & GetExtension(songLocation))
                            End If
                        End If
                    End If
                End If
            Else
                If Not File.Exists(GrabMusicLocation & GetName(songLocation)) Then
                    File.Copy(songLocation, GrabMusicLocation & GetName(songLocation))
                End If
            End If

nextFile:
            Application.DoEvents()
        Next

        SearchMusicButton.Enabled = True
        GrabbingMusicLabel.Visible = False
    End Sub

    Private Sub LinkAboutLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkAboutLabel.LinkClicked
        Process.Start("http://www.programmer-site.example")
    End Sub

#End Region

#Region " Functions / Subroutines "

    ''' <summary>
    ''' Lowercasing makes the test case-insensitive, so ".MP3" also matches.
    ''' </summary>
    Private Function isMP3File(ByVal fullPath As String) As Boolean
        Return Path.GetExtension(fullPath).ToLower = ".mp3"
    End Function

    ''' <summary>
    ''' Searches depth-first below directoryName for a folder whose lowercased name equals
    ''' folderName, so folderName must be lowercase to match. Exit Sub leaves only the current
    ''' level, so the calling loops keep walking and a later match replaces an earlier one.
    ''' </summary>
    Private Sub GetFolderLocation(ByVal folderName As String, ByVal directoryName As String)
        Dim folders As String() = Directory.GetDirectories(directoryName)

        For Each d As String In folders
            If GetName(d).ToLower = folderName Then
                foundFolderLocation = d
                Exit Sub
            Else
                GetFolderLocation(folderName, d)
            End If
        Next
    End Sub

    Private Function GetName(ByVal fullPath As String) As String
        Dim currentHit As Integer = 0
        Dim hit As Boolean = False

        ' Reversing lets a scan from the start find the last separator of the original path.
        fullPath = StrReverse(fullPath)

        ' After the loop, currentHit is the count of characters after the last directory separator.
        ' For "C:\a\song.mp3" it is 8, giving "song.mp3". With no separator, the whole string is
        ' returned.
        For currentHit = 1 To fullPath.Length
            If Mid(fullPath, currentHit, 1) = Path.DirectorySeparatorChar Then
                ' The loop stopped on the separator itself, so one is subtracted to count only the
                ' characters after it.
                currentHit -= 1
                Exit For
            End If
        Next

        fullPath = StrReverse(Mid(fullPath, 1, currentHit))
        Return fullPath
    End Function

    Private Function GetPath(ByVal fullpath As String) As String
        ' Removes the file name and keeps everything up to and including the last separator.
        Return Mid(fullpath, 1, fullpath.Length - GetName(fullpath).Length)
    End Function

    Private Function GetExtension(ByVal fullpath As String) As String
        Dim reversedExtension As String = ""
        Dim currentHit As Integer
        ' In the reversed path, the index of the first "." equals the length of the extension. For
        ' "C:\a\song.mp3" it is 3, so "3pm" is taken and reversed to "mp3". The dot is not
        ' returned, so callers add it.
        currentHit = StrReverse(fullpath).IndexOf(".")

        reversedExtension = Mid(StrReverse(fullpath), 1, currentHit)
        Return StrReverse(reversedExtension)
    End Function

    ''' <summary>
    ''' Uses the ID3v2 title when non-empty, otherwise the ID3v1 title, otherwise a fixed
    ''' placeholder. Both tags are read on every call, so the search reads each file's tags twice,
    ''' once here and once for the artist.
    ''' </summary>
    Private Function GetMP3Title(ByVal fullPath As String) As String
        Dim id3v2tag As IID3v2 = ID3v2Helper.CreateID3v2(fullPath)
        Dim id3v1tag As IID3v1 = ID3v1Helper.CreateID3v1(fullPath)

        If Not id3v2tag.Title = "" Then
            Return id3v2tag.Title
        ElseIf Not id3v1tag.Title = "" Then
            Return id3v1tag.Title
        Else
            Return "NO TITLE FOUND"
        End If
    End Function

    ''' <summary>
    ''' Uses the same ID3v2, then ID3v1, then placeholder order as GetMP3Title, applied to the
    ''' artist.
    ''' </summary>
    Private Function GetMP3Artist(ByVal fullPath As String) As String
        Dim id3v2tag As IID3v2 = ID3v2Helper.CreateID3v2(fullPath)
        Dim id3v1tag As IID3v1 = ID3v1Helper.CreateID3v1(fullPath)


        If Not id3v2tag.Artist = "" Then
            Return id3v2tag.Artist
        ElseIf Not id3v1tag.Artist = "" Then
            Return id3v1tag.Artist
        Else
            Return "NO ARTIST FOUND"
        End If
    End Function

#End Region

End Class
