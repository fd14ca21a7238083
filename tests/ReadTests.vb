''' <summary>
''' Reading an item's comments, country by country, with the summary and the item's information,
''' and the rules the reading rests on.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ReadTests
    ''' <summary>
    ''' obj_config, obj_extract and GB_cancel are module-level objects shared by every test and
    ''' form. Each test therefore starts from these defaults rather than from whatever the previous
    ''' test left, and one country read at "Last 10" in "Most Recent" order is the baseline the
    ''' counts below assume.
    ''' </summary>
    <SetUp>
    Public Sub DefaultSettings()
        obj_config.number_of_review = "Last 10"
        obj_config.Sort_By = "Most Recent"
        obj_config.country_of_review = "USA"
        obj_config.StoreFrontCountry = "United States"
        obj_extract._status = New ListView
        obj_extract.media = "iPhone Apps"
    End Sub

    ''' <summary>
    ''' Read sets the item id and calls both Init methods before GetReview, and it fails the test
    ''' when GetReview returns False. Callers read the summary table back through
    ''' obj_extract.GetSummaryTable after the call.
    ''' </summary>
    Private Function Read(app_id As String) As DataTable
        obj_extract.app_id = app_id
        obj_extract.InitReviewTable()
        obj_extract.InitSummaryTable()
        Assert.IsTrue(obj_extract.GetReview())
        Return obj_extract.GetReviewTable
    End Function

    Private Function Values(table As DataTable, column As String) As String()
        Return table.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(column))).ToArray()
    End Function

    <Test>
    Public Sub Read_FillsDetailSummaryAndInformation()
        obj_config.country_of_review = "USA,JPN,FRA"
        Dim f As frm_search_store = TestHost.ShowSearchedForm("astro", False)
        TestHost.Raise(f, "btn_read_review_Click")

        Dim detail As DataTable = CType(f.grid_review.DataSource, DataTable)
        ' Three countries at the default "Last 10" give 3 × 10 = 30 rows, so each of the three
        ' must hold at least ten comments.
        Assert.AreEqual(30, detail.Rows.Count)
        Assert.AreEqual({"United States", "Japan", "France"}, Values(detail, "Country").Distinct().ToArray())
        Dim first As DataRow = detail.Rows(0)
        ' These are the first row's values in column order. The date and "5 stars" match the "MMM
        ' d, yyyy" date and the "N stars" rating label that ReviewPage writes; with "Most Recent"
        ' the first row is the newest United States comment.
        Assert.AreEqual({"90001", "United States", "2.1", "skyjumper", "Jun 10, 2012", "5 stars", "Best space game", "Smooth controls and great music."}, first.ItemArray.Select(Function(v) CStr(v)).ToArray())
        Assert.AreEqual(3, f.grid_summary.Rows.Count)

        Assert.AreEqual("Games", f.tbx_category.Text)
        Assert.AreEqual("2.1", f.tbx_version.Text)
        Assert.AreEqual("18.4 MB", f.tbx_size.Text)
        Assert.AreEqual("Nova Games Inc.", f.tbx_seller.Text)
        Assert.AreEqual("© 2012 Nova Games Inc.", f.tbx_copy_right.Text)
        StringAssert.StartsWith("Compatible with iPhone", f.tbx_requirement.Text)
        ' The expected description is plain text, with a decoded ampersand and a CrLf line break
        ' rather than the item page's markup.
        Assert.AreEqual("Fly your ship through the asteroid belt & fight the invaders." & vbCrLf & "Forty levels, three bosses.", f.tbx_description.Text)
        StringAssert.StartsWith("Version 2.1 adds a night mode.", f.tbx_what_new.Text)
        Assert.AreEqual("1001", f.tbx_id.Text)
        ' ItemUrl builds this for the United States store: "Astro Battle" is lowercased and its
        ' space becomes a hyphen, giving astro-battle/id1001. The image URL is the 100-pixel src
        ' of the search lockup.
        Assert.AreEqual("http://itunes.apple.com/us/app/astro-battle/id1001", f.tbx_media_url.Text)
        Assert.AreEqual("http://a1.mzstatic.com/image/1001/100x100.png", f.tbx_image_url.Text)
        Assert.IsNotNull(f.pict_icon.Image)
        Assert.IsNotNull(f.pic_icon75.Image)
        f.Close()
    End Sub

    <Test>
    Public Sub Read_TheSortChosenReachesTheStore()
        obj_config.Sort_By = "Most Helpful"
        ' ReviewPage does the ordering on the server's side, so the first row changes from the
        ' "Most Recent" default only when the chosen sort reaches the request. Sort 3 orders by
        ' rating, lowest first, which is why "1 stars" leads.
        Assert.AreEqual("90003", Values(Read("1001"), "Review ID")(0))
        obj_config.Sort_By = "Most Critical"
        Assert.AreEqual("1 stars", Values(Read("1001"), "Rating")(0))
    End Sub

    <Test>
    Public Sub Read_KeepsTheChosenNumberPerCountry_AndAtMost40RowsUnregistered()
        Assert.AreEqual(10, Read("1001").Rows.Count, "USA holds 12 comments")
        obj_config.country_of_review = "ESP,USA,JPN,FRA,DEU,GBR"
        Dim table As DataTable = Read("1001")
        ' Worked count: Spain 3, then the United States, Japan and France at 10 each, make 33.
        ' Germany is cut at 7 to reach 40, and the United Kingdom is never read.
        Assert.AreEqual(40, table.Rows.Count, "Spain holds 3, so Germany's page stops at 7")
        Assert.AreEqual(7, Values(table, "Country").Count(Function(c) c = "Germany"))
        Assert.IsFalse(Values(table, "Country").Contains("United Kingdom"))
    End Sub

    <Test>
    Public Sub Read_SummaryRowHoldsTheCountrysCounts()
        obj_config.country_of_review = "JPN"
        Read("1001")
        Dim row() As String = obj_extract.GetSummaryTable.Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray()
        ' Indices 11 to 15 hold Japan's current-version stars from five down to one (2,1,1,1,0),
        ' which sum to 5. Indices 16 to 20 hold all versions (3,3,2,2,1), which sum to 11. The
        ' averages follow Histogram's rounding to half stars: 19 / 5 = 3.8 becomes 4, and 38 / 11
        ' ≈ 3.45 becomes 3.5.
        Assert.AreEqual({"1001", "Japan", "JPN", "5", "11", "11 ", "4 stars", "5 ", "3.5 stars", "11 ", "0", "2", "1", "1", "1", "0", "3", "3", "2", "2", "1"}, row)
        obj_config.country_of_review = "PRT"
        Read("1001")
        row = obj_extract.GetSummaryTable.Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray()
        Assert.AreEqual({"1", "1", "0", "0", "0"}, row.Skip(11).Take(5).ToArray(), "Portugal's current-version stars")
    End Sub

    <Test>
    Public Sub Read_ItemWithoutComments_GivesNoRows_AndVersionOnlyForApps()
        Assert.AreEqual(0, Read("1003").Rows.Count)
        obj_extract.media = "Music"
        Dim table As DataTable = Read("3001")
        Assert.AreEqual(1, table.Rows.Count)
        Assert.AreEqual("", table.Rows(0)("Version"))
    End Sub

    <Test>
    Public Sub Read_CancelLeftFromBefore_DoesNotEmptyTheNextReading()
        ' GB_cancel is a shared module flag, so a True left over from an earlier cancel would
        ' still be set. A reading must not stop at once on it, and this one still yields the ten
        ' United States rows.
        GB_cancel = True
        Assert.AreEqual(10, Read("1001").Rows.Count)
    End Sub

    ''' <summary>
    ''' Reads through the Read button and, once the progress dialog waits on the store, cancels it
    ''' by the given action; gives the rows read.
    ''' </summary>
    Private Function ReadCancelledBy(f As frm_search_store, cancel As Action(Of frm_extract_status)) As Integer
        ' The watcher's function returns False until the progress list shows an entry containing
        ' "Waiting". Only then does it run the cancel action, so the cancel lands while a store
        ' request is in progress rather than before reading starts.
        Using watcher As New DialogWatcher(Function(d)
                                               Dim status As frm_extract_status = CType(d, frm_extract_status)
                                               If Not status.lst_status.Items.Cast(Of ListViewItem).Any(Function(i) i.Text.Contains("Waiting")) Then Return False
                                               cancel(status)
                                               Return True
                                           End Function)
            TestHost.Raise(f, "btn_read_review_Click")
        End Using
        ' The row count is taken from the grid after the click handler has returned, so it holds
        ' whatever was read before the cancel took effect.
        Return CType(f.grid_review.DataSource, DataTable).Rows.Count
    End Function

    <Test>
    Public Sub Read_Cancel_StopsAndKeepsTheRowsRead()
        obj_config.country_of_review = "USA,JPN,FRA,DEU"
        Dim f As frm_search_store = TestHost.ShowSearchedForm("astro", False)
        Dim rows As Integer = ReadCancelledBy(f, Sub(status) status.btn_cancel.PerformClick())
        ' At least one country's ten rows were read, but not all four countries' 40, so the cancel
        ' stopped the reading part-way and the rows read were kept.
        Assert.That(rows >= 10 AndAlso rows < 40, "rows read: " & rows)
        Assert.IsFalse(GB_cancel, "the next reading is not cancelled")

        ' A real key pressed on the dialog, with the pointer over its list, cancels as the button does.
        rows = ReadCancelledBy(f, Sub(status)
                                      ' The point (20,20) lies inside the list, converted to
                                      ' screen coordinates. xdotool then moves the real pointer
                                      ' there and sends a real key event through the display,
                                      ' rather than calling a method on the dialog.
                                      Dim at As Point = status.lst_status.PointToScreen(New Point(20, 20))
                                      Process.Start("xdotool", "mousemove " & at.X & " " & at.Y & " key q").WaitForExit()
                                  End Sub)
        Assert.That(rows >= 10 AndAlso rows < 40, "rows read after a key: " & rows)
        f.Close()
    End Sub
End Class
