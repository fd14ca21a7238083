' Lets the user search a remote service by keyword and pick one result. The search button
' downloads an XML table: its Col entry defines the list view's columns, and its Row entries fill
' the list. Selecting a row, by button or double-click, writes that row's first-column text to the
' shared GB_value and sets GB_change before closing. Cancel only clears GB_change. Column clicks
' sort the list, and another button opens a browser on a row's ninth column.
Imports System.Xml
Public Class frm_search_app

    Private Sub btn_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_search.Click
        Dim mykey As String
        mykey = tbx_keyword.Text
        ' Trim makes whitespace-only input count as empty.
        If Trim(mykey) = "" Then
            MsgBox("Please enter keyword")
            Exit Sub
        End If
        ' The download runs on the UI thread, so the wait cursor and disabled button mark the busy
        ' period and block a second click.
        Me.Cursor = Cursors.WaitCursor
        btn_search.Enabled = False
        GetSearchResult(mykey, lst_search)
        btn_search.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Any failure is logged and returns False, and columns or rows added before the failure stay
    ''' in the list.
    ''' </summary>
    Function GetSearchResult(ByVal keyword As String, ByVal mylist As ListView) As Boolean
        Try
            Dim filename As String = GetTempFile()
            ' The keyword is escaped so characters such as spaces survive in the query string, for
            ' example "a b" becomes "a%20b".
            My.Computer.Network.DownloadFile("http://appsearch.example/ipad/vbsearch.aspx?keyword=" & Uri.EscapeDataString(keyword), filename)
            Dim doc As New Xml.XmlDocument()
            ' With no resolver, external DTDs and entities in the downloaded file are not fetched.
            doc.XmlResolver = Nothing
            doc.Load(filename)
            Dim heads As Xml.XmlNodeList = doc.SelectNodes("/Table/Col")
            ' Only the first Col node is read. If there is none, indexing throws and the catch
            ' handles it.
            Dim cols As String = heads(0).InnerText

            Dim column() As String
            mylist.Columns.Clear()
            mylist.Clear()
            ' Each column is "width:title:tag". For example, "120:Name:id,80:Price:cost" gives two
            ' columns, 120 and 80 pixels wide, tagged "id" and "cost".
            column = Split(cols, ",")
            For i As Integer = 0 To column.Length - 1
                Dim col As String = column(i)
                Dim fields() As String = Split(col, ":")
                Dim width As Integer = CInt(fields(0))
                Dim title As String = fields(1)
                Dim value As String = fields(2)
                mylist.Columns.Add(title, width, HorizontalAlignment.Left)
                mylist.Columns(i).Tag = value
            Next
            mylist.View = View.Details
            Dim rows As Xml.XmlNodeList = doc.SelectNodes("/Table/Row")
            For Each row As Xml.XmlNode In rows
                ' The first child element becomes the item text and later ones become sub-items,
                ' so child order must match column order.
                Dim defaultval As String = row.ChildNodes.Item(0).InnerText
                Dim item As New ListViewItem(defaultval)
                For r As Integer = 1 To row.ChildNodes.Count - 1
                    item.SubItems.Add(row.ChildNodes.Item(r).InnerText)
                Next
                mylist.Items.Add(item)
            Next
        Catch ex As Exception
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message)
            Return False
        End Try
        Return True
    End Function


    Private Sub btn_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_select.Click
        If lst_search.Items.Count = 0 Then
            Exit Sub
        End If
        If lst_search.SelectedIndices.Count = 0 Then
            Exit Sub
        End If
        ' With several rows selected, only the first selected index is used.
        Dim indx As Integer = lst_search.SelectedIndices(0)
        Dim selapp_id As String = lst_search.Items.Item(indx).Text
        GB_value = selapp_id
        GB_change = True
        Me.Close()
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        GB_change = False
        Me.Close()
    End Sub

    Private Sub lst_search_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lst_search.ColumnClick
        SortMyListView(lst_search, e.Column, False, True)
    End Sub

    Private Sub lst_search_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_search.DoubleClick
        btn_select_Click(sender, e)
    End Sub

    Private Sub lst_search_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_search.SelectedIndexChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If lst_search.Items.Count = 0 Then
            Exit Sub
        End If
        If lst_search.SelectedIndices.Count = 0 Then
            Exit Sub
        End If
        Dim indx As Integer = lst_search.SelectedIndices(0)
        ' Sub-item 8 is the ninth column, because the item's own text counts as sub-item 0.
        Dim viewlink As String = lst_search.Items.Item(indx).SubItems.Item(8).Text

        Dim browser As New frm_browser
        browser.Loading(viewlink, False)
        browser.Show()
    End Sub
End Class
