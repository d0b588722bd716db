' BookmarkBL is a binding list of Bookmark items that is saved to and loaded from an XML file at
' FilePath, which must be set before Load or Save. Load reads each child of the document's first
' node, creates an item through AddNew and fills its enum, Integer and String properties from
' attributes with the same names. Save rebuilds the whole document as a Bookmarks root with a
' Version attribute, holding one Bookmark element per item with every property written as an
' attribute. Sorting always orders by Order. The Bookmarks control shows the list in a list box
' through a BindingSource sorted by Order, raises click events with the selected bookmark, and
' saves at once after a confirmed delete.
Imports System.ComponentModel
Imports System.Xml

Public Class BookmarkBL
    Inherits BindingList(Of Bookmark)

    Public MyBookmarksDoc As New XmlDocument
    Public Property FilePath As String

    ''' <summary>
    ''' Ordina gli elementi usando la property.Order
    ''' </summary>
    ''' <param name="prop"></param>
    ''' <param name="direction"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub ApplySortCore(prop As PropertyDescriptor, direction As ListSortDirection)
        ' The prop and direction arguments are ignored, so the sort is always ascending by Order;
        ' for example, items with Order 3, 1, 2 come out as 1, 2, 3.
        Dim arr = (From bk As Bookmark In Me.Items Order By bk.Order).ToArray

        ' Changing the inner Items list raises no per-item events, so a single Reset below tells
        ' bound controls to reload everything.
        Me.Items.Clear()
        For Each bm In arr
            Items.Add(bm)
        Next
        ''Cause of order
        OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))


    End Sub

    Public Overloads Function AddNew() As Bookmark
        Dim bkm = New Bookmark
        ''Set default order
        bkm.Order = Items.Count + 1
        Items.Add(bkm)

        ' Adding to the inner list raises no event, so ItemAdded is raised here with the index of
        ' the new last item.
        OnListChanged(New ListChangedEventArgs(ListChangedType.ItemAdded, Items.Count - 1))
        Return bkm
    End Function

    Protected Overrides ReadOnly Property SupportsChangeNotificationCore As Boolean
        Get
            Return True
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportsSortingCore As Boolean
        Get
            Return True
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportsSearchingCore As Boolean
        Get
            Return True
        End Get
    End Property

    Public Function GetItem(PropName As String, PropValue As Object) As Bookmark
        ' An empty list returns Nothing before any property lookup.
        If Items.Count = 0 Then Return Nothing
        For Each i As Bookmark In Me.Items
            Dim tc As ComponentModel.PropertyDescriptorCollection
            tc = ComponentModel.TypeDescriptor.GetProperties(i.GetType)
            ' The lookup ignores case, so a lowercase name still finds the matching property.
            Dim pd As PropertyDescriptor = tc.Find(PropName, True)

            ' This is a late-bound VB comparison of two Object values, and the first match in list
            ' order is returned.
            If pd.GetValue(i) = PropValue Then
                Return i
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Carica da file XML i dati dei bookmark
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Load()
        ' If the file is missing, the list is left as it is and no error is raised.
        If IO.File.Exists(FilePath) Then
            MyBookmarksDoc.Load(FilePath)

            ' Save writes the Bookmarks root as the document's first child, so this loop visits
            ' each saved Bookmark element.
            For Each xNode As XmlNode In MyBookmarksDoc.FirstChild
                ' Items are appended to whatever the list already holds. The default Order from
                ' AddNew is replaced when the element has an Order attribute.
                Dim itm = AddNew()
                Dim tc As ComponentModel.PropertyDescriptorCollection
                tc = ComponentModel.TypeDescriptor.GetProperties(itm.GetType)
                ' Only enum, Integer and String properties are read, and each needs an attribute
                ' with the same name. The enums are stored as their integer values.
                For Each pd As PropertyDescriptor In tc
                    If pd.PropertyType Is GetType(modBookmark.FormTypeEnum) OrElse pd.PropertyType Is GetType(Keys) Then
                        ' The attribute text is converted with CInt before it is assigned to the
                        ' enum property.
                        pd.SetValue(itm, CInt(xNode.Attributes(pd.Name).Value))
                    End If
                    If pd.PropertyType Is GetType(Integer) Then
                        pd.SetValue(itm, CInt(xNode.Attributes(pd.Name).Value))
                    End If

                    If pd.PropertyType Is GetType(String) Then
                        pd.SetValue(itm, xNode.Attributes(pd.Name).Value)
                    End If
                Next
            Next

        End If
    End Sub

    Public Sub Save()
        ' A new document is created on each save, so earlier XML content is discarded.
        MyBookmarksDoc = New XmlDocument

        Dim myAttribute As XmlAttribute = MyBookmarksDoc.CreateNode(XmlNodeType.Attribute, "Version", "")
        myAttribute.Value = "1.0"
        Dim mainnode As XmlNode = MyBookmarksDoc.CreateNode(XmlNodeType.Element, "Bookmarks", "")
        mainnode.Attributes.Append(myAttribute)
        Me.MyBookmarksDoc.AppendChild(mainnode)

        ''APPEND BOOKMARKS NODES
        For Each bkm In Items
            mainnode.AppendChild(AddBookmarkNode(bkm, MyBookmarksDoc))
        Next

        ' The file at FilePath is overwritten with the rebuilt document.
        MyBookmarksDoc.Save(FilePath)
    End Sub

    Public Function AddBookmarkNode(ByRef BookmarkItem As Bookmark, ByRef xDoc As XmlDocument) As XmlNode

        ''APPEND A NODE CON ATTRIBUTI
        Dim tagNode As XmlNode
        tagNode = xDoc.CreateNode(XmlNodeType.Element, "Bookmark", "")

        Dim tc As ComponentModel.PropertyDescriptorCollection
        tc = ComponentModel.TypeDescriptor.GetProperties(BookmarkItem.GetType)

        For Each pd As PropertyDescriptor In tc
            Dim attr As XmlAttribute = xDoc.CreateNode(XmlNodeType.Attribute, pd.Name, "")
            ' Every property is written whatever its type, but Load reads back only enum, Integer
            ' and String properties.
            attr.Value = pd.GetValue(BookmarkItem)
            tagNode.Attributes.Append(attr)
        Next
        Return tagNode

    End Function

End Class
''' <summary>
''' Confronta i bookmark in base alla property Order
''' </summary>
''' <remarks></remarks>
Public Class PropertyComparer
    Implements IComparer(Of Bookmark)

    Public Function Compare(ByVal x As Bookmark, _
      ByVal y As Bookmark) As Integer Implements  _
      IComparer(Of Bookmark).Compare

        ' The result is negative when x has the lower Order, which gives ascending order.
        Return x.Order.CompareTo(y.Order)

    End Function
End Class
''' <summary>
''' Gestione lista bookmarks
''' </summary>
''' <remarks></remarks>
Public Class Bookmarks

    Public Delegate Sub BookmarkClickEventHandler(ByVal BookmarkItem As Bookmark)
    Public Delegate Sub BookmarkDoubleClickEventHandler(ByVal BookmarkItem As Bookmark)
    Public BindingSource As New BindingSource
    Public Event BookmarkDoubleClick As BookmarkDoubleClickEventHandler
    Public Event BookmarkClick As BookmarkClickEventHandler

    Public Property Items() As BookmarkBL
        Get
            Return _Items
        End Get
        Set(ByVal value As BookmarkBL)
            _Items = value
            ' Assigning Nothing stores it but leaves the existing bindings in place.
            If Not IsNothing(_Items) Then
                BindingSource.DataSource = _Items
                lstBookmarks.DisplayMember = "Title"
                lstBookmarks.ValueMember = "UID"
                lstBookmarks.DataSource = BindingSource
                ' Setting Sort makes the BindingSource call ApplySort on the list, which reorders
                ' the items by Order.
                BindingSource.Sort = "Order"
            End If
        End Set
    End Property
    Private Property _Items As BookmarkBL

    Private Sub Bookmarks_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub


    Private Sub lstBookmarks_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lstBookmarks.MouseClick

        ' Only a left click raises BookmarkClick, while a double click with any button raises
        ' BookmarkDoubleClick.
        If e.Button = MouseButtons.Left Then
            If Not IsNothing(lstBookmarks.SelectedItem) Then
                RaiseEvent BookmarkClick(CType(lstBookmarks.SelectedItem, Bookmark))
            End If
        End If
    End Sub

    Private Sub lstBookmarks_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lstBookmarks.MouseDoubleClick

        If Not IsNothing(lstBookmarks.SelectedItem) Then
            RaiseEvent BookmarkDoubleClick(CType(lstBookmarks.SelectedItem, Bookmark))
        End If
    End Sub


    Private Sub lstBookmarks_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub lstBookmarks_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles lstBookmarks.SelectedIndexChanged

    End Sub

    Private Sub DeleteBookmarkToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteBookmarkToolStripMenuItem.Click
        If MsgBox("Are you sure to delete?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ''delete
            If Not IsNothing(lstBookmarks.SelectedItem) Then
                ' Removing from the bound list updates the list box, and the immediate Save makes
                ' the delete persist in the file.
                Me.Items.Remove(CType(lstBookmarks.SelectedItem, Bookmark))
                Me.Items.Save()
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub MoveUpToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub
End Class
