''' <summary>
''' Starts the main window from default settings and checks what a fresh start shows: the title with
''' version and free-version limit, the four explore roots, the eight media choices, the default
''' review number, sort and country, and the store country with its flag.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class StartTests
    <Test>
    Public Sub Start_ShowsTitleExploreTreeMediaAndSettings()
        obj_config.ResetSetting()
        Dim f As frm_search_store = TestHost.ShowMainForm()
        Assert.AreEqual("iTuneCommentReader Version 1.0.0.0[Free Version: able to view last 40 comments at a time]", f.Text)
        Assert.AreEqual({"iPhone Apps", "iPad Apps", "Music", "Books"}, f.tv_explore.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
        Assert.AreEqual(8, f.cmb_media.Items.Count)
        Assert.AreEqual("Last 10", f.cmb_number_of_review.Text)
        Assert.AreEqual("Most Recent", f.cmb_sort_by.Text)
        Assert.AreEqual("USA", f.tbx_country_of_review.Text)
        Assert.AreEqual("United States", f.ts_storefront.Text)
        Assert.IsNotNull(f.pict_flag.Image)
        f.Close()
    End Sub
End Class
