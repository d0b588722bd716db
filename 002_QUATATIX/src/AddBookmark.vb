Public Class AddBookmark


    ''' <summary>
    ''' Holds the BookmarkInfo data
    ''' </summary>
    Public Property BookmarkInfo As Bookmark
    ''' <summary>
    ''' Must be set before the link is clicked.
    ''' </summary>
    Public Property Bookmarks As BookmarkBL
#Region "Events"
    Public Event AddToBookmarkClick(ByVal BookmarkItem As Bookmark)
#End Region


    Private Sub lnkAdd_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAdd.LinkClicked
        ' Check if the bookmark exists.
        If Not IsNothing(Me.Bookmarks.GetItem("UID", BookmarkInfo.UID)) Then
            MsgBox("Bookmark already exists")
        Else
            ' One-based position at the end: with three saved bookmarks, the new one gets 4.
            BookmarkInfo.Order = Me.Bookmarks.Count + 1
            Me.Bookmarks.Add(BookmarkInfo)
            Me.Bookmarks.Save()
            RaiseEvent AddToBookmarkClick(BookmarkInfo)
        End If
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        BookmarkInfo = New Bookmark
    End Sub
End Class
