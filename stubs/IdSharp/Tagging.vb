' Stand-in for the IdSharp.Tagging ID3 library, which no registry here serves. It holds only what
' IGrabForm calls and hands the reading on to TagLibSharp. A file without the asked-for tag gives
' an empty Title and Artist.

Namespace ID3v1
    Public Interface IID3v1
        ReadOnly Property Title As String
        ReadOnly Property Artist As String
    End Interface

    Public Class ID3v1Helper
        Public Shared Function CreateID3v1(ByVal path As String) As IID3v1
            Return New TagReader(path, TagLib.TagTypes.Id3v1)
        End Function
    End Class
End Namespace

Namespace ID3v2
    Public Interface IID3v2
        ReadOnly Property Title As String
        ReadOnly Property Artist As String
    End Interface

    Public Class ID3v2Helper
        Public Shared Function CreateID3v2(ByVal path As String) As IID3v2
            Return New TagReader(path, TagLib.TagTypes.Id3v2)
        End Function
    End Class
End Namespace

' Reads one tag of the file alone, whatever the rest of the file holds.
Friend Class TagReader
    Implements ID3v1.IID3v1, ID3v2.IID3v2

    Private ReadOnly songTitle As String = ""
    Private ReadOnly songArtist As String = ""

    Public Sub New(ByVal path As String, ByVal tagType As TagLib.TagTypes)
        Using file As TagLib.File = TagLib.File.Create(path, "taglib/mp3", TagLib.ReadStyle.None)
            Dim tag As TagLib.Tag = file.GetTag(tagType)
            If tag IsNot Nothing Then
                songTitle = If(tag.Title, "")
                songArtist = If(tag.JoinedPerformers, "")
            End If
        End Using
    End Sub

    Public ReadOnly Property Title As String Implements ID3v1.IID3v1.Title, ID3v2.IID3v2.Title
        Get
            Return songTitle
        End Get
    End Property

    Public ReadOnly Property Artist As String Implements ID3v1.IID3v1.Artist, ID3v2.IID3v2.Artist
        Get
            Return songArtist
        End Get
    End Property
End Class
