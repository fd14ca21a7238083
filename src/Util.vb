Imports System.IO
Imports System.Net
Imports System.Text

''' <summary>
''' Shared flags, the objects the forms share, and the helpers that read the store's pages.
''' </summary>
Module Util
    Public GB_cancel As Boolean
    Public GB_change As Boolean
    Public GB_open_after_save As Boolean
    Public GB_value As String

    Public obj_Registration As New clsRegistration
    Public obj_media As New clsMedia
    Public obj_config As New clsReviewConfig
    Public obj_StoreFront As New clsStoreFront
    Public obj_explore As New clsExplore
    Public obj_extract As New clsExtract
    Public obj_updateversion As New clsUpdateVersion

    ' The store client's user agent, as frm_browser.Loading sends it.
    Private Const STORE_AGENT As String = "iTunes/9.2.1 (Macintosh; Intel Mac OS X 10.5.8)"

    ''' <summary>
    ''' The program's folder, ending with a separator.
    ''' </summary>
    Public Function App_Path() As String
        Return My.Application.Info.DirectoryPath & Path.DirectorySeparatorChar
    End Function

    Public Sub ErrorLog(ByVal message As String)
        Try
            My.Computer.FileSystem.WriteAllText(App_Path() & "ErrorLog.txt", Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & vbCrLf, True)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Of the non-empty markers, all but the last two are found one after another; result is the
    ''' text between the next-to-last and the last marker, or "" when a marker is missing. With
    ''' limit > 0 every later marker must lie within limit characters after the first one.
    ''' </summary>
    Public Function ExtractHTML(ByVal text As String, ByVal m1 As String, ByVal m2 As String, ByVal m3 As String, ByVal m4 As String, ByVal m5 As String, ByRef result As String, ByVal limit As Integer) As Boolean
        Dim pos As Integer = 1
        Return ExtractHTML_W_Position(text, 1, m1, m2, m3, m4, m5, result, pos, limit)
    End Function

    ''' <summary>
    ''' As ExtractHTML, searching from start (1-based); pos is set just past the value, and stays
    ''' when nothing is found.
    ''' </summary>
    Public Function ExtractHTML_W_Position(ByVal text As String, ByVal start As Integer, ByVal m1 As String, ByVal m2 As String, ByVal m3 As String, ByVal m4 As String, ByVal m5 As String, ByRef result As String, ByRef pos As Integer, ByVal limit As Integer) As Boolean
        result = ""
        Dim markers() As String = New String() {m1, m2, m3, m4, m5}.Where(Function(m) m <> "").ToArray()
        If markers.Length < 2 OrElse text = "" OrElse start < 1 Then Return False

        Dim first As Integer = 0
        Dim at As Integer = start
        For i As Integer = 0 To markers.Length - 2
            at = InStr(at, text, markers(i))
            If at = 0 Then Return False
            If i = 0 Then first = at
            at += markers(i).Length
        Next
        Dim value_end As Integer = InStr(at, text, markers(markers.Length - 1))
        If value_end = 0 Then Return False
        If limit > 0 AndAlso value_end - first > limit Then Return False

        result = Mid(text, at, value_end - at)
        pos = value_end
        Return True
    End Function

    ''' <summary>
    ''' Reads a store page as the store client does, for the store front given. On failure the
    ''' text returned starts with "Error".
    ''' </summary>
    Public Function GetItuneReviewData(ByVal url As String, ByVal store_front As String) As String
        Try
            Dim wc As New WebClient
            wc.Encoding = Encoding.UTF8
            wc.Headers.Add("X-Apple-Store-Front", store_front)
            wc.Headers.Add("User-Agent", STORE_AGENT)
            Return wc.DownloadString(url)
        Catch ex As Exception
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message)
            Return "Error: " & ex.Message
        End Try
    End Function

    Public Function GetWebFileAsText(ByVal url As String, ByVal use_agent As Boolean) As String
        Dim wc As New WebClient
        wc.Encoding = Encoding.UTF8
        If use_agent Then wc.Headers.Add("User-Agent", STORE_AGENT)
        Return wc.DownloadString(url)
    End Function

    ''' <summary>
    ''' One grid row for each item of a store search or browse page, in the columns of the media's
    ''' col_info. With b_clear_list False the rows go after those already in the grid.
    ''' </summary>
    Public Function CollectiTuneData(ByVal html As String, ByVal grid As DataGridView, ByVal media As String, ByVal b_clear_list As Boolean) As Boolean
        Dim obj_table As New clsDataTable
        Dim col_info As String = obj_media.GetMedia(media).col_info
        If Not b_clear_list AndAlso TypeOf grid.DataSource Is DataTable Then
            obj_table.GetTable = CType(grid.DataSource, DataTable)
        Else
            obj_table.InitTable(col_info)
        End If
        Dim table As DataTable = obj_table.GetTable

        Dim items() As String = Split(Replace(html, "<div class=""lockup""", vbNullChar & "<div class=""lockup"""), vbNullChar)
        For i As Integer = 1 To items.Length - 1
            Dim item As String = items(i)
            Dim values(table.Columns.Count - 1) As String
            For c As Integer = 0 To table.Columns.Count - 1
                Dim caption As String = table.Columns(c).ColumnName
                Dim value As String = ""
                Select Case caption
                    Case "Media/AppID"
                        ExtractHTML(item, "adam-id=", """", """", "", "", value, 0)
                    Case "Media"
                        value = media
                    Case "Item"
                        value = CStr(table.Rows.Count + 1)
                    Case "Media URL"
                        ExtractHTML(item, "class=""name""", "href=", """", """", "", value, 0)
                    Case "Image URL"
                        ExtractHTML(item, "<img", "src=", """", """", "", value, 0)
                    Case "Image URL Hi"
                        ExtractHTML(item, "<img", "src-hi=", """", """", "", value, 0)
                    Case Else
                        ExtractHTML(item, "class=""" & LCase(Replace(caption, " ", "-")) & """", ">", "<", "", "", value, 0)
                End Select
                values(c) = WebUtility.HtmlDecode(value)
            Next
            obj_table.AddData(values)
        Next

        grid.DataSource = table
        ' Each col_info entry reads width:caption:type; width 0 hides the column.
        For Each entry As String In Split(col_info, ",")
            Dim info() As String = Split(entry, ":")
            Dim col As Integer = GetCol(grid, info(1))
            If col >= 0 Then
                If CInt(info(0)) = 0 Then
                    grid.Columns(col).Visible = False
                Else
                    grid.Columns(col).Visible = True
                    grid.Columns(col).Width = CInt(info(0))
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Explore tree: each element is a node named by its value; an element with a url gets the
    ''' Tag "media|url", a heading gets none.
    ''' </summary>
    Public Sub AddTreeViewChildNodes(ByVal nodes As TreeNodeCollection, ByVal xml_node As XmlNode)
        For Each child As XmlNode In xml_node.ChildNodes
            If child.NodeType <> XmlNodeType.Element Then Continue For
            Dim node As TreeNode = nodes.Add(GetAttribute(child, "value"))
            Dim url As String = GetAttribute(child, "url")
            If url <> "" Then node.Tag = GetAttribute(child, "media") & "|" & url
            AddTreeViewChildNodes(node.Nodes, child)
        Next
    End Sub

    Private Function GetAttribute(ByVal node As XmlNode, ByVal name As String) As String
        If node.Attributes(name) Is Nothing Then Return ""
        Return node.Attributes(name).Value
    End Function

    ''' <summary>
    ''' Index of the column whose header text is header, or -1.
    ''' </summary>
    Public Function GetCol(ByVal grid As DataGridView, ByVal header As String) As Integer
        For Each column As DataGridViewColumn In grid.Columns
            If column.HeaderText = header Then Return column.Index
        Next
        Return -1
    End Function

    Public Sub CheckListView(ByVal mylist As ListView, ByVal b_check As Boolean)
        For Each item As ListViewItem In mylist.Items
            item.Checked = b_check
        Next
    End Sub

    Public Sub CreateXMLItem(ByVal name As String, ByVal value As String, ByVal writer As XmlTextWriter)
        writer.WriteElementString(name, value)
    End Sub

    Public Function Html2Text(ByVal html As String) As String
        If html = "" Then Return ""
        Dim plain As String = System.Text.RegularExpressions.Regex.Replace(html, "<br\s*/?>|</p>", vbCrLf, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        plain = System.Text.RegularExpressions.Regex.Replace(plain, "<[^>]*>", "")
        Return WebUtility.HtmlDecode(plain).Trim()
    End Function

    Public Function ResizeImage(ByVal image As Image, ByVal size As Size, ByVal preserve_aspect As Boolean) As Image
        Dim width As Integer = size.Width
        Dim height As Integer = size.Height
        If preserve_aspect Then
            Dim ratio As Double = Math.Min(size.Width / image.Width, size.Height / image.Height)
            width = Math.Max(1, CInt(image.Width * ratio))
            height = Math.Max(1, CInt(image.Height * ratio))
        End If
        Dim result As New Bitmap(width, height)
        Using g As Graphics = Graphics.FromImage(result)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.DrawImage(image, 0, 0, width, height)
        End Using
        Return result
    End Function

    ''' <summary>
    ''' Waits a random time up to max_milliseconds, keeping the window responsive.
    ''' </summary>
    Public Sub DelayRandom(ByVal max_milliseconds As Integer)
        Dim wait_until As DateTime = Now.AddMilliseconds(New Random().Next(max_milliseconds))
        Do While Now < wait_until
            doEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Function GetTempFile() As String
        Return Path.GetTempFileName()
    End Function

    Public Sub Listview2XML(ByVal mylist As ListView, ByVal filename As String)
        Dim writer As New XmlTextWriter(filename, Encoding.UTF8)
        writer.WriteStartElement("Table")
        For Each item As ListViewItem In mylist.Items
            writer.WriteStartElement("Row")
            For i As Integer = 0 To item.SubItems.Count - 1
                CreateXMLItem("Col" & i, item.SubItems(i).Text, writer)
            Next
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()
        writer.Close()
    End Sub

    Public Sub SortMyListView(ByVal mylist As ListView, ByVal column As Integer, ByVal b_numeric As Boolean, ByVal b_ascending As Boolean)
        Dim order As SortOrder = If(b_ascending, SortOrder.Ascending, SortOrder.Descending)
        If b_numeric Then
            mylist.ListViewItemSorter = New ListViewNumericSort(column, order)
        Else
            mylist.ListViewItemSorter = New ListViewStringSort(column, order)
        End If
        mylist.Sort()
    End Sub
End Module
