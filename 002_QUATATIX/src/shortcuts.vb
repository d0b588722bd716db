' Wraps a list view of shortcuts: callers add groups and items with optional icons, and user
' actions come back as events. A mouse click raises ShortcutClick, while a double click or Enter
' raises ShortcutDoubleClick. Focus raises ItemsGotFocus. CurrentItem is state shared by the
' handlers, set from the first selected item before an event is raised.
Imports System.Windows.Forms

Public Class shortcuts
  Public Event ShortcutDoubleClick(ByVal itm As ListViewItem)
    Public Event ShortcutClick(ByVal itm As ListViewItem)
    Public Event ItemsGotFocus()
    Public Property CurrentItem As ListViewItem = Nothing
    Public Sub AddGroup(ByRef ShortcutGroup As ListViewGroup)
        lvShortCuts.Groups.Add(ShortcutGroup)
    End Sub
    ''' <summary>
    ''' Each icon goes to the end of the image list, so the item's ImageIndex is the last position:
    ''' with three images already stored, the new one gets index 3. Without an icon, the item keeps
    ''' its own ImageIndex.
    ''' </summary>
    Public Sub AddShourtcut(ByRef Shourtcut As ListViewItem, ShortcutIcon As Icon)
        If Not IsNothing(ShortcutIcon) Then
            IconList.Images.Add(ShortcutIcon)
            Shourtcut.ImageIndex = IconList.Images.Count - 1
        End If
        lvShortCuts.Items.Add(Shourtcut)
    End Sub
    ''' <summary>
    ''' As the default property, an instance indexed with (0) yields the first item; an out-of-range
    ''' index fails in the items collection.
    ''' </summary>
    Public Default ReadOnly Property Shortcut(Index As Integer) As ListViewItem
        Get
            Return lvShortCuts.Items(Index)
        End Get

    End Property
    Private Sub lvShortCuts_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvShortCuts.GotFocus
        If IsNothing(CurrentItem) AndAlso lvShortCuts.Items.Count > 0 Then
            ' Skipped while the list is empty. The first focus with nothing current
            ' selects the first item.
            CurrentItem = lvShortCuts.Items(0)
            CurrentItem.Selected = True
        End If
        ' Raised on every focus, even when the list is empty.
        RaiseEvent ItemsGotFocus()
    End Sub

    Private Sub lvShortCuts_ItemSelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles lvShortCuts.ItemSelectionChanged

    End Sub
    Private Sub lvShortCuts_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvShortCuts.KeyDown
    Dim ic As Integer = 0
    
    ' Enter counts as a double click, so one handler serves both keyboard and mouse activation.
    If e.KeyCode = Keys.Enter Then
            If lvShortCuts.SelectedItems.Count > 0 Then
                CurrentItem = lvShortCuts.SelectedItems(0)
                RaiseEvent ShortcutDoubleClick(CurrentItem)
            End If
        End If
        
    End Sub
    Private Sub lvShortCuts_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvShortCuts.MouseClick
        Dim ic As Integer = 0
        
        ' Only the first selected item becomes current; with nothing selected, CurrentItem stays
        ' unchanged and no event is raised.
        If lvShortCuts.SelectedItems.Count > 0 Then
            CurrentItem = lvShortCuts.SelectedItems(0)
            RaiseEvent ShortcutClick(CurrentItem)
        End If
       
        
    End Sub
    Private Sub lvShortCuts_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvShortCuts.MouseDoubleClick
        Dim ic As Integer = 0
        
        If lvShortCuts.SelectedItems.Count > 0 Then
            CurrentItem = lvShortCuts.SelectedItems(0)
            
            RaiseEvent ShortcutDoubleClick(CurrentItem)
            
        End If
       
        
    End Sub

    Private Sub lvShortCuts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvShortCuts.SelectedIndexChanged

    End Sub
End Class
