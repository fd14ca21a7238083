' Searches an online store's catalogue by keyword or through an explore tree, lists the results in
' grid_search, and extracts reviews for the chosen row into grid_review and grid_summary. Search
' and explore both build a request URL, fetch HTML for the store front kept in ts_storefront.Tag,
' and pass it to CollectiTuneData; LoadingIcon may then add a column of downloaded icons.
' Extraction runs in a modal frm_extract_status dialog, and only when the shared GB_change flag is
' set afterwards does the form bind obj_extract's tables, size the review columns and fill the
' detail boxes through GetAppInfo. The modal dialogs report back through the shared GB_change and
' GB_value, so each caller reads them straight after ShowDialog returns. The config combo boxes
' write back to obj_config only once Loading has set b_config_update_able, and double-clicks or
' translate buttons pass the chosen text to frm_translate.
Imports System.Net
Imports System.IO
Imports System.Xml
Imports System.IO.Path

Public Class frm_search_store
    Dim f_status As frm_download
    ''' <summary>
    ''' Stays False until Loading has filled the number-of-review and sort-by combos and given them
    ''' their saved values. Filling a combo raises SelectedIndexChanged, so without this guard those
    ''' handlers would write partial or default values back to obj_config during start-up.
    ''' </summary>
    Dim b_config_update_able As Boolean = False

    ''' <summary>
    ''' The button is disabled for the whole search so a second click cannot start another one.
    ''' Everything runs on the UI thread, so the form stays blocked until the icons are done.
    ''' LoadingIcon runs even when SearchNow returned early or failed, and then works on whatever
    ''' grid_search already holds.
    ''' </summary>
    Private Sub btn_search_Click(sender As System.Object, e As System.EventArgs) Handles btn_search.Click
        Me.Cursor = Cursors.WaitCursor
        btn_search.Enabled = False
        SearchNow()
        LoadingIcon()
        btn_search.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Runs one search for a single media type and returns False only when an exception was caught
    ''' and logged. b_clear_list goes to CollectiTuneData, which decides whether the grid is cleared
    ''' before the new rows are added.
    ''' </summary>
    Private Function SearchByMedia(ByVal keyword As String, ByVal media As String, ByVal b_clear_list As Boolean) As Boolean
        Try
            Dim search_url As String = obj_media.GetMedia(media).SearchUrl
            ' The media's search URL template carries a [keyword] placeholder. The keyword is
            ' escaped, so &, # and spaces stay part of the term.
            search_url = Replace(search_url, "[keyword]", Uri.EscapeDataString(keyword))
            Dim myStoreFront As clsStoreFront.StrucStoreFront

            ' ts_storefront.Tag holds the store country set in Loading and in
            ' ts_storefront_LinkClicked. Every search and explore reads the store front from it,
            ' not from the label text.
            myStoreFront = obj_StoreFront.GetCode(ts_storefront.Tag)
            ' The store front code from GetCode goes with the URL, so results match the country
            ' chosen in the status strip.
            Dim html As String = GetItuneReviewData(search_url, myStoreFront.store_front)
            CollectiTuneData(html, grid_search, media, b_clear_list)
        Catch ex As Exception
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' An empty keyword shows a prompt and leaves through Exit Function, which returns the Boolean
    ''' default False. A single media type gets one search that replaces the list. "All" searches
    ''' each combo item in turn.
    ''' </summary>
    Private Function SearchNow() As Boolean
        Dim keyword As String = tbx_keyword.Text
        If keyword = "" Then
            MsgBox("Please enter keyword.")
            tbx_keyword.Focus()
            Exit Function
        End If

        Try
            Status("Searching... please wait")
            Dim first_media As String = cmb_media.Text
            Dim s_media As String = ""

            ' The first media searched clears the grid and every later one appends, so the "All"
            ' results build one combined list.
            Dim b_clear_list As Boolean = True
            If first_media <> "All" Then
                Return SearchByMedia(keyword, first_media, True)
            End If

            ' The loop stops at Count - 2, so the last combo item is never searched. With four
            ' items, i runs over 0, 1 and 2.
            For i = 0 To cmb_media.Items.Count - 2
                s_media = cmb_media.Items(i).ToString
                Status("Search '" & keyword & "' from " & s_media)
                ' The first media that fails ends the loop with False, and rows added by earlier
                ' media stay in the grid.
                If SearchByMedia(keyword, s_media, b_clear_list) = False Then
                    Return False
                End If
                b_clear_list = False
            Next


        Catch ex As Exception
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message)
            Status("")
        End Try

        Status("")
        Return True
    End Function



    Private Sub lst_search_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub lst_review_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub lst_review_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Opens the current row's Media URL cell in a non-modal frm_browser. CurrentRow must be set
    ''' whenever RowCount is above zero, or the index read throws.
    ''' </summary>
    Private Sub ViewPage()
        If grid_search.RowCount = 0 Then
            Exit Sub
        End If
        Dim myrecord As Integer = grid_search.CurrentRow.Index
        Dim col As Integer = GetCol(grid_search, "Media URL")
        If col = 0 Then
            MsgBox("URL column not found.")
            Exit Sub
        End If
        Dim url As String = grid_search.Item(col, myrecord).Value
        Dim f As New frm_browser
        f.Loading(url, False)
        f.Show()
    End Sub


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Called again from Loading, so a change in license type after registration shows in the
    ''' title.
    ''' </summary>
    Private Sub RefreshFormTitle()
        Me.Text = GB_app_name & " " & GB_version & GB_License_type
    End Sub

    Private Sub frm_search_store_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Loading()
    End Sub

    ''' <summary>
    ''' Called from Load and again when the registration state changes. The store front tag must be
    ''' set before GetFlagImage reads it. The update flag is raised only after both combos hold
    ''' their saved values. On a second call the flag is already True, so setting the combos writes
    ''' the same values back to obj_config.
    ''' </summary>
    Private Sub Loading()
        Try
            RefreshFormTitle()
            RefreshExploreList()
            ts_status.Text = ""
            Status("Loading store front")
            ' Text and Tag get the same country value. The label shows it, and searches and
            ' explore read the tag.
            ts_storefront.Text = obj_config.StoreFrontCountry
            ts_storefront.Tag = obj_config.StoreFrontCountry


            Status("Loading Media List")
            obj_media.Media2Combobox(cmb_media)
            obj_config.InitNumberOfReview(cmb_number_of_review)
            obj_config.InitSortBy(cmb_sort_by)
            tbx_country_of_review.Text = obj_config.country_of_review

            cmb_number_of_review.Text = obj_config.number_of_review
            cmb_sort_by.Text = obj_config.Sort_By
            b_config_update_able = True


            pict_flag.Image = obj_StoreFront.GetFlagImage(ts_storefront.Tag)
            Status("")
        Catch ex As Exception
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message)
        End Try

    End Sub

    Private Sub cmb_media_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmb_media.SelectedIndexChanged


    End Sub
    ''' <summary>
    ''' Called only after grid_review has been bound to the review table, because the widths are
    ''' applied by column position. It returns True or throws, and ExtractNow's handler catches
    ''' that.
    ''' </summary>
    Function ReviewGridColWidth(ByVal media As String) As Boolean


        Dim kind As String = obj_media.GetMedia(media).Kind
        Dim s_width As String = ""

        ' Kind is compared with the number 11. Only that kind shows the Version column at width
        ' 80; every other kind narrows it to its minimum width.
        If kind = 11 Then
            ' Each entry reads "width:header:type", and only the width is applied. The Review ID
            ' column is always narrowed to its minimum by width 0.
            s_width = "0:Review ID:String,50:Country:String,50:Version:String,80:By:String,80:Date:String,80:Rating:String,100:Title:String,1000:Content:String"
        Else
            s_width = "0:Review ID:String,50:Country:String,0:Version:String,80:By:String,80:Date:String,80:Rating:String,100:Title:String,1000:Content:String"
        End If

        Dim aryField() As String
        ' Splitting on "," gives eight entries, one for each review column, in display order.
        aryField = Split(s_width, ",")

        For i As Integer = 0 To aryField.Length - 1
            Dim s As String = aryField(i)
            Dim aryProperty() As String = Split(s, ":")
            ' CInt on the width text; each width in both strings is a plain integer, so the
            ' conversion cannot fail for them.
            Dim width As Integer = CInt(aryProperty(0))
            Dim header As String = aryProperty(1)
            Dim col_kind As String = aryProperty(2)
            ' Entry i sets column i by position. grid_review must have at least these 8 columns in
            ' this order, or the index throws. A width under the column's minimum is raised to it,
            ' as Windows' grid does, since Mono's grid throws instead.
            grid_review.Columns(i).Width = Math.Max(width, grid_review.Columns(i).MinimumWidth)
        Next

        Return True
    End Function

    ''' <summary>
    ''' Takes the app id from column 0 and the media from column 1 of the current row by position,
    ''' not by header. The modal frm_extract_status does the download. Returns False when the grid
    ''' is empty or any step throws.
    ''' </summary>
    Private Function ExtractNow() As Boolean
        If grid_search.RowCount = 0 Then
            Return False
        End If
        Dim myrecord As Integer = grid_search.CurrentRow.Index
        Dim app_id As String = grid_search(0, myrecord).Value
        Dim media As String = grid_search(1, myrecord).Value
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim f As New frm_extract_status

            f.media = media
            f.app_id = app_id


            ' The dialog sets GB_change when there is data to show. If it is not set, the grids
            ' keep their earlier contents.
            f.ShowDialog()
            If GB_change Then
                ' The wait cursor is set again for the rebinding, column sizing and app-info
                ' download that follow.
                Me.Cursor = Cursors.WaitCursor
                grid_review.DataSource = obj_extract.GetReviewTable
                grid_summary.DataSource = obj_extract.GetSummaryTable

                ReviewGridColWidth(media)

                GetAppInfo()  'Update app/Video info
            End If

        Catch ex As Exception
            ' Any failure, including one from ReviewGridColWidth or GetAppInfo, is logged, resets
            ' the cursor and returns False.
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message)
            Me.Cursor = Cursors.Default
            Return False
        End Try
        Me.Cursor = Cursors.Default
        Return True
    End Function

    Private Sub btn_read_review_Click(sender As System.Object, e As System.EventArgs) Handles btn_read_review.Click
        ExtractNow()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Button1_Click_1(sender As System.Object, e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' StatusStrip1.Refresh forces the new text to paint at once. The long searches and downloads
    ''' run on the UI thread, so without it the text would only appear once the work had finished.
    ''' </summary>
    Private Sub Status(ByVal statustext As String)
        ts_status.Text = statustext
        StatusStrip1.Refresh()

    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Clears and refills tv_explore through obj_explore, hiding the tree while it loads so it does
    ''' not redraw node by node, then collapses every node.
    ''' </summary>
    Private Sub RefreshExploreList()

        Dim myexplore_xml As String = App_Path() & "explore.xml"
        tv_explore.Nodes.Clear()
        tv_explore.Visible = False
        Status("Load Explorer list..")
        obj_explore.LoadTreeViewFromXmlFile(tv_explore)
        Status("")
        tv_explore.CollapseAll()
        tv_explore.Visible = True
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs)
        Dim f As New frm_convert_escape_string
        f.Show()
    End Sub
    ''' <summary>
    ''' A node tag reads "media|text", where the text after the bar is passed to GetItuneReviewData
    ''' as the request. Tag "Apps|xyz" gives index 5, media "Apps" and text "xyz". A tag with no
    ''' bar, or with nothing after it, does nothing. Explore results always replace the list.
    ''' </summary>
    Private Sub ExploreNow(ByVal e As TreeNodeMouseClickEventArgs)
        Dim mytag As String = e.Node.Tag

        Dim index As Integer = InStr(mytag, "|")
        If index = 0 Then
            Exit Sub
        End If


        Dim media As String = Mid(mytag, 1, index - 1)
        ' A node titled "Music Video" uses that media name whatever its tag says.
        If e.Node.Text = "Music Video" Then
            media = "Music Video"
        End If
        Dim mytext As String = Mid(mytag, index + 1, Len(mytag))
        If mytext = "" Then
            Exit Sub
        End If
        Dim myStoreFront As clsStoreFront.StrucStoreFront

        myStoreFront = obj_StoreFront.GetCode(ts_storefront.Tag)
        Dim html As String = GetItuneReviewData(mytext, myStoreFront.store_front)
        CollectiTuneData(html, grid_search, media, True)
    End Sub
    Private Sub lst_explore_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' An empty tree is skipped. After a read, LoadingIcon adds or drops the icon column to match
    ''' the checkbox, as it does after a keyword search.
    ''' </summary>
    Private Sub tv_explore_NodeMouseDoubleClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tv_explore.NodeMouseDoubleClick
        If tv_explore.Nodes.Count = 0 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Status("Reading... please wait")
        ExploreNow(e)
        LoadingIcon()
        Status("")
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Appends a button column named "btn". With UseColumnTextForButtonValue, each button shows the
    ''' column's Text and not a cell value.
    ''' </summary>
    Private Sub AddButtontoGridView(ByVal mygrid As DataGridView)
        Dim SC_Btn_Col As New DataGridViewButtonColumn

        SC_Btn_Col.Width = 50
        mygrid.Columns.Add(SC_Btn_Col)
        SC_Btn_Col.HeaderText = "Web page"
        SC_Btn_Col.Text = "View Paage"
        SC_Btn_Col.Name = "btn"
        SC_Btn_Col.Width = 50
        SC_Btn_Col.UseColumnTextForButtonValue = True

    End Sub

    Private Sub ts_storefront_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Downloads the current row's "Image URL Hi" and shows it in pict_icon, resized to 150 by 150.
    ''' Any download or decode failure is logged, and the picture box keeps its previous image.
    ''' </summary>
    Private Sub GetMediaImageHi()
        If grid_search.RowCount = 0 Then
            Exit Sub
        End If

        Dim col_img As Integer = GetCol(grid_search, "Image URL Hi")

        Dim url As String
        Dim myrecord As Integer = grid_search.CurrentRow.Index
        url = grid_search.Item(col_img, myrecord).Value

        If url = "" Then
            Exit Sub
        End If
        Try
            Dim size As New Size(150, 150)
            Dim pic_box As PictureBox = pict_icon

            Dim myWebClient As New WebClient()
            Dim myBitmap As Bitmap = New Bitmap(New MemoryStream(myWebClient.DownloadData(url)))

            pic_box.Image = ResizeImage(myBitmap, size, True)

        Catch ex As Exception
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Same steps as GetMediaImageHi, but reads the "Image URL" column and shows a 40 by 40 copy in
    ''' pic_icon75.
    ''' </summary>
    Private Sub GetMediaImageLow()
        If grid_search.RowCount = 0 Then
            Exit Sub
        End If

        Dim col_img As Integer = GetCol(grid_search, "Image URL")

        Dim url As String
        Dim myrecord As Integer = grid_search.CurrentRow.Index
        url = grid_search.Item(col_img, myrecord).Value

        If url = "" Then
            Exit Sub
        End If
        Try
            Dim size As New Size(40, 40)
            Dim pic_box As PictureBox = pic_icon75

            Dim myWebClient As New WebClient()
            Dim myBitmap As Bitmap = New Bitmap(New MemoryStream(myWebClient.DownloadData(url)))

            pic_box.Image = ResizeImage(myBitmap, size, True)

        Catch ex As Exception
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message)
        End Try

    End Sub

    Private Sub tv_explore_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tv_explore.AfterSelect

    End Sub

    Private Sub grid_summary_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_summary.CellContentClick

    End Sub

    Private Sub btn_check_for_update_Click(sender As System.Object, e As System.EventArgs)

    End Sub


    Private Sub pict_icon_Click(sender As System.Object, e As System.EventArgs) Handles pict_icon.Click

    End Sub


    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The cursor is reset only after CheckForUpdate returns, since the check runs on the UI
    ''' thread.
    ''' </summary>
    Private Sub CheckForUpdateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CheckForUpdateToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        obj_updateversion.CheckForUpdate(True)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub group_review_Enter(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub grid_search_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_search.CellClick

    End Sub

    Private Sub grid_search_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_search.CellContentClick

    End Sub
    ''' <summary>
    ''' Fills the detail text boxes for the current search row. The three URL and id cells are read
    ''' by header name. The empty strings are handed to CollectAppInfo, and the boxes then show
    ''' whatever values it leaves in them.
    ''' </summary>
    Private Sub GetAppInfo()

        Dim media_url As String
        Dim Image_url As String
        Dim app_id As String
        Dim obj As New clsAppInfo  'Show video info
        Dim myrecord As Integer = grid_search.CurrentRow.Index
        Dim col_media_url As Integer = GetCol(grid_search, "Media URL")
        Dim col_image_url As Integer = GetCol(grid_search, "Image URL")

        Dim col_app_id As Integer = GetCol(grid_search, "Media/AppID")

        Dim category As String = ""
        Dim str_version As String = ""
        Dim str_by As String = ""
        Dim str_rating As String = ""
        Dim str_copyright As String = ""
        Dim str_rate_count As String = ""
        Dim str_rating_all As String = ""
        Dim str_requirement As String = ""
        Dim str_writeup As String = ""
        Dim str_size As String = ""
        Dim str_what_new As String = ""
        Dim str_rate_count_all As String = ""


        ' Only the Media URL column is checked. A missing "Image URL" or "Media/AppID" column
        ' would make the cell reads below throw.
        If col_media_url < 0 Then
            MsgBox("URL column not found.")
            Exit Sub
        End If

        media_url = grid_search.Item(col_media_url, myrecord).Value
        Image_url = grid_search.Item(col_image_url, myrecord).Value
        app_id = grid_search.Item(col_app_id, myrecord).Value
        obj.CollectAppInfo(media_url, category, str_version, str_size, str_by, str_copyright, str_requirement, str_writeup, str_what_new, str_rating, str_rate_count, str_rating_all, str_rate_count_all)

        tbx_media_url.Text = media_url
        tbx_category.Text = category
        tbx_version.Text = str_version
        tbx_size.Text = str_size
        tbx_seller.Text = str_by
        tbx_copy_right.Text = str_copyright
        tbx_requirement.Text = str_requirement

        ' The description and "what's new" texts go through Html2Text before they are displayed.
        tbx_description.Text = Html2Text(str_writeup)
        tbx_what_new.Text = Html2Text(str_what_new)
        tbx_image_url.Text = Image_url
        tbx_id.Text = app_id


        ' Both icon downloads run after the text boxes are filled, so the text appears even when
        ' an image fails.
        GetMediaImageHi()
        GetMediaImageLow()

    End Sub
    Private Sub grid_search_CellContentDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_search.CellContentDoubleClick

    End Sub

    Private Sub grid_search_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_search.CellDoubleClick
        ExtractNow()

    End Sub
    Private Sub grid_search_DoubleClick(sender As Object, e As System.EventArgs) Handles grid_search.DoubleClick

    End Sub
    ''' <summary>
    ''' frm_country starts on the saved country. When it reports a change through GB_change, the new
    ''' GB_value is saved to obj_config and shown in the label, tag and flag. Later searches then
    ''' use the new store front.
    ''' </summary>
    Private Sub ts_storefront_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ts_storefront.LinkClicked
        Dim country_of_storeFront As String = obj_config.StoreFrontCountry
        Dim f As New frm_country
        f.CountryOfStoreFront = country_of_storeFront

        f.ShowDialog()
        If GB_change Then
            obj_config.StoreFrontCountry = GB_value

            ts_storefront.Text = GB_value
            ts_storefront.Tag = GB_value
            pict_flag.Image = obj_StoreFront.GetFlagImage(GB_value)
        End If
    End Sub


    ''' <summary>
    ''' Registration state is compared before and after the dialog, and Loading reruns only if it
    ''' changed, which refreshes the title's license type and the lists.
    ''' </summary>
    Private Sub RegistrationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RegistrationToolStripMenuItem.Click
        Dim is_registered As Boolean
        is_registered = obj_Registration.IsRegistered()
        Dim f As New frm_registration
        f.ShowDialog()
        If is_registered <> obj_Registration.IsRegistered() Then
            Loading()
        End If

    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim f As New About
        f.ShowDialog()
    End Sub

    Private Sub grp_review_Enter(sender As System.Object, e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Writes back only after Loading has finished, so start-up filling does not overwrite the
    ''' saved sort order.
    ''' </summary>
    Private Sub cmb_sort_by_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmb_sort_by.SelectedIndexChanged
        If b_config_update_able Then
            obj_config.Sort_By = cmb_sort_by.Text
        End If

    End Sub

    ''' <summary>
    ''' Guarded by the same flag as the sort-by combo.
    ''' </summary>
    Private Sub cmb_number_of_review_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmb_number_of_review.SelectedIndexChanged
        If b_config_update_able Then
            obj_config.number_of_review = cmb_number_of_review.Text
        End If
    End Sub

    Private Sub btn_change_country_selection_Click(sender As System.Object, e As System.EventArgs)


    End Sub


    Private Sub Button3_Click_1(sender As System.Object, e As System.EventArgs)
        Dim apppath As String

        apppath = (Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData))
    End Sub

    Private Sub chk_display_icon_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_display_icon.CheckedChanged

    End Sub
    ''' <summary>
    ''' Rebuilds the icon column to match chk_display_icon. GetCol finds the column by its "Image"
    ''' header, and removal uses its name "img". When checked, any old column is removed and a fresh
    ''' one inserted at index 3, so icons match the current rows. When unchecked, an existing column
    ''' is removed. A caught exception only restores the cursor.
    ''' </summary>
    Private Function LoadingIcon() As Boolean
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim col_img As Integer = GetCol(grid_search, "Image")
            If chk_display_icon.Checked Then
                If col_img = -1 Then
                    Image2GridView(grid_search, 3)
                Else
                    grid_search.Columns.Remove("img")
                    Image2GridView(grid_search, 3)

                End If
            Else
                If col_img >= 0 Then
                    grid_search.Columns.Remove("img")
                End If
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try

        Me.Cursor = Cursors.Default
    End Function
    ''' <summary>
    ''' Inserts an image column at img_col and downloads each row's "Image URL" one by one on the UI
    ''' thread, making every row 75 pixels tall. The row counter starts at zero, so the first of ten
    ''' rows shows "Downloading icon 0/10".
    ''' </summary>
    Function Image2GridView(ByVal Mygridview As DataGridView, ByVal img_col As Integer) As Boolean
        Try

            Dim column As New DataGridViewImageColumn
            column.HeaderText = "Image"
            column.Name = "img"
            column.Width = 75
            Mygridview.Columns.Insert(img_col, column)

            Dim col_img_url As Integer = GetCol(Mygridview, "Image URL")
            Dim count As Integer = Mygridview.Rows.Count


            For Each row As DataGridViewRow In Mygridview.Rows
                Dim row_id As Integer
                row_id = row.Index
                Dim my_url As String = Mygridview(col_img_url, row_id).Value
                Dim mycell As DataGridViewImageCell = row.Cells(img_col)
                Status("Downloading icon " & row_id & "/" & count)
                ' A failed download jumps to the handler, which returns False. The column stays,
                ' filled only for the rows done before the failure.
                mycell.Value = New Bitmap(New MemoryStream(New System.Net.WebClient().DownloadData(my_url)))
                row.Height = 75
            Next

            Status("")
        Catch ex As Exception
            Status("")
            Return False
        End Try
        Return True
    End Function
    Private Sub btn_view_Click(sender As System.Object, e As System.EventArgs)

    End Sub


    Private Sub btn_view_page_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub tbx_content_DoubleClick(sender As Object, e As System.EventArgs)
        ' sender is typed Object, so this calls the Object overload of TranslateNow, which reads
        ' the control's Text.
        TranslateNow(sender)
    End Sub

    Private Sub tbx_content_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Opens a non-modal frm_translate from auto-detected language to English. Init must run after
    ''' from_text is set and before Show. Empty text opens nothing.
    ''' </summary>
    Private Sub TranslateNow(ByVal mytext As String)
        If mytext = "" Then
            Exit Sub
        End If
        Dim f As New frm_translate
        f.from_language = "Detect language"
        f.to_language = "English"

        f.from_text = mytext
        f.Init()
        f.Show()

    End Sub
    ''' <summary>
    ''' Reads sender.Text through late binding, so any control with a Text property works. A sender
    ''' without one throws at run time.
    ''' </summary>
    Private Sub TranslateNow(ByVal sender As Object)
        Dim str As String = sender.Text

        If str = "" Then
            Exit Sub
        End If
        Dim f As New frm_translate
        f.from_language = "Detect language"
        f.to_language = "English"
        f.from_text = str
        f.Init()
        f.Show()
    End Sub

    Private Sub grid_review_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_review.CellClick

    End Sub

    ''' <summary>
    ''' Double-clicking a header cell gives RowIndex -1, and Rows(-1) throws. The empty Catch
    ''' swallows that and any other failure, so nothing is translated.
    ''' </summary>
    Private Sub grid_review_CellContentDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_review.CellContentDoubleClick

        Try
            Dim str As String = grid_review.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            TranslateNow(str)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub grid_review_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_review.CellDoubleClick

    End Sub
    ''' <summary>
    ''' Saves review_grid with the same dialog, save call and open-after-save rules as SaveNow.
    ''' </summary>
    Private Sub SaveNow_w_summary(ByVal review_grid As DataGridView, ByVal summary_grid As DataGridView)
        If review_grid.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim f As New frm_saving
        f.ShowDialog()
        If GB_change Then


            Dim delimited As String = GB_value

            Dim mysaving As New clsSaving
            Dim filename As String

            filename = mysaving.Save(review_grid, delimited)

            If filename = "" Then
                Exit Sub
            End If
            If GB_open_after_save Then


                Select Case delimited
                    Case ",", ";", "|", vbTab
                        Shell("notepad.exe """ & filename & """", vbNormalFocus)
                    Case "xml"
                        System.Diagnostics.Process.Start(filename)
                End Select
            End If

        End If


    End Sub

    ''' <summary>
    ''' frm_saving returns its choice in GB_value: a delimiter (",", ";", "|" or a tab) or "xml".
    ''' clsSaving.Save returns the file name, or "" when nothing was written, and that case stops
    ''' here.
    ''' </summary>
    Private Sub SaveNow(ByVal mygrid As DataGridView)

        If mygrid.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim f As New frm_saving
        f.ShowDialog()
        If GB_change Then


            Dim delimited As String = GB_value

            Dim mysaving As New clsSaving
            Dim filename As String

            filename = mysaving.Save(mygrid, delimited)

            If filename = "" Then
                Exit Sub
            End If
            If GB_open_after_save Then


                ' Delimited files open in Notepad and xml files in the shell's default handler.
                ' Any other GB_value is saved but not opened.
                Select Case delimited
                    Case ",", ";", "|", vbTab
                        Shell("notepad.exe """ & filename & """", vbNormalFocus)
                    Case "xml"
                        System.Diagnostics.Process.Start(filename)
                End Select
            End If

        End If

    End Sub

    Private Sub btn_save_list_to_csv_Click(sender As System.Object, e As System.EventArgs) Handles btn_save_list_to_csv.Click
        SaveNow(grid_search)

    End Sub


    Private Sub btn_reload_review_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub tbx_title_DoubleClick(sender As System.Object, e As System.EventArgs)
        TranslateNow(sender)
    End Sub

    Private Sub tbx_title_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub tbx_by_DoubleClick(sender As System.Object, e As System.EventArgs)
        TranslateNow(sender)
    End Sub

    Private Sub tbx_by_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub tbx_country_DoubleClick(sender As System.Object, e As System.EventArgs)
        TranslateNow(sender)
    End Sub

    Private Sub tbx_country_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub tbx_description_DoubleClick(sender As Object, e As System.EventArgs) Handles tbx_description.DoubleClick
        TranslateNow(sender)
    End Sub

    Private Sub tbx_description_TextChanged(sender As Object, e As System.EventArgs) Handles tbx_description.TextChanged

    End Sub

    Private Sub tbx_what_new_DoubleClick(sender As Object, e As System.EventArgs) Handles tbx_what_new.DoubleClick
        TranslateNow(sender)
    End Sub

    Private Sub tbx_what_new_TextChanged(sender As Object, e As System.EventArgs) Handles tbx_what_new.TextChanged

    End Sub

    Private Sub tbx_category_DoubleClick(sender As Object, e As System.EventArgs) Handles tbx_category.DoubleClick
        TranslateNow(sender)
    End Sub

    Private Sub tbx_category_TextChanged(sender As Object, e As System.EventArgs) Handles tbx_category.TextChanged

    End Sub

    Private Sub grid_review_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_review.CellContentClick

    End Sub

    Private Sub BuyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BuyToolStripMenuItem.Click
        ' Opens the page with the shell's default handler for the URL.
        System.Diagnostics.Process.Start("http://www.software-vendor.example/order.htm")

    End Sub

    Private Sub HelpOnTheWEBToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpOnTheWEBToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.software-vendor.example/read_more.htm")

    End Sub

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Resets settings through obj_config only. The controls keep their current values until
    ''' Loading runs again.
    ''' </summary>
    Private Sub Label1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles Label1.DoubleClick
        obj_config.ResetSetting()
        MsgBox("resetting done.")
    End Sub

    Private Sub grid_summary_CellContentDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_summary.CellContentDoubleClick
        Try

            Dim str As String = grid_summary.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

            TranslateNow(str)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The text box is refreshed from obj_config, not from GB_value, after the dialog reports a
    ''' change.
    ''' </summary>
    Private Sub lnk_country_of_review_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk_country_of_review.LinkClicked

        Dim f As New frm_country_multichek
        f.ShowDialog()
        If GB_change Then
            tbx_country_of_review.Text = obj_config.country_of_review
        End If
    End Sub

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Button1 starts the same extraction as btn_read_review and a double-click on the search grid.
    ''' </summary>
    Private Sub Button1_Click_2(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ExtractNow()

    End Sub

    ''' <summary>
    ''' Translates the current cell of grid_search. With no current cell, or a cell whose Value is
    ''' Nothing, ToString throws, and the empty Catch drops the request.
    ''' </summary>
    Private Sub btn_trnslate1_Click(sender As System.Object, e As System.EventArgs) Handles btn_trnslate1.Click
        Try
            Dim str As String = ""
            With grid_search
                str = .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value.ToString

            End With


            TranslateNow(str)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as the search-grid translate button, applied to the current review cell.
    ''' </summary>
    Private Sub btn_translate2_Click(sender As System.Object, e As System.EventArgs) Handles btn_translate2.Click
        Try
            Dim str As String = ""
            With grid_review
                str = .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value.ToString

            End With


            TranslateNow(str)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses the String overload of TranslateNow, and the early return skips an empty box.
    ''' </summary>
    Private Sub btn_whatsnew_translate_Click(sender As System.Object, e As System.EventArgs) Handles btn_whatsnew_translate.Click
        Try

            Dim str As String = tbx_what_new.Text
            If str = "" Then
                Exit Sub
            End If
            TranslateNow(str)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btn_desc_translate_Click(sender As System.Object, e As System.EventArgs) Handles btn_desc_translate.Click
        Try

            Dim str As String = tbx_description.Text
            If str = "" Then
                Exit Sub
            End If
            TranslateNow(str)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as the search-grid translate button, applied to the current summary cell.
    ''' </summary>
    Private Sub btn_summary_translate_Click(sender As System.Object, e As System.EventArgs) Handles btn_summary_translate.Click
        Try
            Dim str As String = ""
            With grid_summary
                str = .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Value.ToString

            End With


            TranslateNow(str)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the media URL from the detail box in a non-modal frm_browser. An empty box does
    ''' nothing.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim url As String = tbx_media_url.Text
        If url = "" Then
            Exit Sub
        End If
        Dim f As New frm_browser
        f.Loading(url, False)
        f.Show()

    End Sub

    ''' <summary>
    ''' Same as the media URL link, but for the image URL box.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim url As String = tbx_image_url.Text
        If url = "" Then
            Exit Sub
        End If
        Dim f As New frm_browser
        f.Loading(url, False)
        f.Show()
    End Sub

    Private Sub SplitContainer1_SplitterMoved(sender As System.Object, e As System.Windows.Forms.SplitterEventArgs)

    End Sub

    ''' <summary>
    ''' Saves the review grid through SaveNow. The summary grid is saved by Button3.
    ''' </summary>
    Private Sub Button2_Click_2(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        SaveNow(grid_review)
    End Sub

    Private Sub Button3_Click_2(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        SaveNow(grid_summary)
    End Sub
End Class
