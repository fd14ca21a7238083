''' <summary>
''' Search and explore fill the App/Media List from the stand-in store.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class StoreTests
    Private f As frm_search_store

    <SetUp>
    Public Sub ShowForm()
        f = TestHost.ShowMainForm()
    End Sub

    <TearDown>
    Public Sub CloseForm()
        f.Close()
    End Sub

    ''' <summary>
    ''' Column finds a column by its caption through Util.GetCol and returns its cell values as
    ''' strings, in row order.
    ''' </summary>
    Private Function Column(caption As String) As String()
        Dim col As Integer = Util.GetCol(f.grid_search, caption)
        Return f.grid_search.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(col).Value)).ToArray()
    End Function

    <Test>
    Public Sub Search_ListsTheItemsOfTheMediaWhoseNameHoldsTheKeyword()
        ' With icons off, the grid has no Image column.
        f.chk_display_icon.Checked = False
        f.tbx_keyword.Text = "A"
        f.cmb_media.Text = "iPhone Apps"
        TestHost.Raise(f, "btn_search_Click")
        ' Keyword "A" matches in any case anywhere in a name; Task Pad and Galaxy Farm both match.
        ' The Item column numbers the rows from 1.
        Assert.AreEqual({"Astro Battle", "Galaxy Farm", "Word Academy", "Task Pad"}, Column("Name"))
        Assert.AreEqual({"Games", "Games", "Education", "Productivity"}, Column("Genre"))
        Assert.AreEqual({"1", "2", "3", "4"}, Column("Item"))
        Assert.AreEqual("$0.99", Column("Price")(0))
        Assert.AreEqual("iPhone Apps", Column("Media")(0))

        f.tbx_keyword.Text = "bl"
        f.cmb_media.Text = "Music"
        TestHost.Raise(f, "btn_search_Click")
        Assert.AreEqual({"Blue Late Hours"}, Column("Name"))
        ' Music results have a Released column where app results have Date.
        Assert.AreEqual({"2010-02-20"}, Column("Released"))
    End Sub

    <Test>
    Public Sub Search_WithoutKeyword_AsksForOneAndKeepsTheList()
        f.tbx_keyword.Text = "farm"
        TestHost.Raise(f, "btn_search_Click")
        f.tbx_keyword.Text = ""
        Using watcher As New DialogWatcher
            ' An empty keyword shows a message and leaves the earlier "farm" results in the grid.
            TestHost.Raise(f, "btn_search_Click")
            Assert.AreEqual({"Please enter keyword."}, watcher.Messages.ToArray())
        End Using
        Assert.AreEqual({"Galaxy Farm"}, Column("Name"))
    End Sub

    <Test>
    Public Sub Search_WithIcons_AddsAnImageColumnWithEachItemsPicture()
        f.chk_display_icon.Checked = True
        f.tbx_keyword.Text = "astro"
        f.cmb_media.Text = "iPad Apps"
        TestHost.Raise(f, "btn_search_Click")
        Dim col As Integer = Util.GetCol(f.grid_search, "Image")
        ' The Image column is inserted at index 3, after Media/AppID, Media and Item.
        Assert.AreEqual(3, col)
        Assert.AreEqual(1, f.grid_search.Rows.Count)
        Assert.IsInstanceOf(Of Bitmap)(f.grid_search.Rows(0).Cells(col).Value)

        f.chk_display_icon.Checked = False
        TestHost.Raise(f, "btn_search_Click")
        ' A search with icons off rebuilds the grid without the Image column, and GetCol returns
        ' -1 for a caption it cannot find.
        Assert.AreEqual(-1, Util.GetCol(f.grid_search, "Image"))
    End Sub

    <Test>
    Public Sub Explore_ItemListsItsPage_HeadingDoesNothing()
        f.chk_display_icon.Checked = False
        ' Index 3 is the Books root, following the root order shown at start.
        Dim books As TreeNode = f.tv_explore.Nodes(3)
        TestHost.Raise(f, "tv_explore_NodeMouseDoubleClick", New TreeNodeMouseClickEventArgs(books.Nodes(1), MouseButtons.Left, 2, 0, 0))
        Assert.AreEqual({"A Murder at Hale Park"}, Column("Name"))
        Assert.AreEqual("Books", Column("Media")(0))

        ' Double-clicking a root heading leaves the previous list unchanged.
        TestHost.Raise(f, "tv_explore_NodeMouseDoubleClick", New TreeNodeMouseClickEventArgs(books, MouseButtons.Left, 2, 0, 0))
        Assert.AreEqual({"A Murder at Hale Park"}, Column("Name"))
    End Sub
End Class
