''' <summary>
''' Dialog that URL-escapes text as it is typed and builds item lines from fetched HTML. Any edit to
''' tbx_from writes its trimmed, percent-escaped form to tbx_to. Go passes tbx_url and a fixed
''' store-front string to GetItuneReviewData and shows the raw HTML in tbx_html. ExtractNow then
''' cuts that HTML at each &lt;h2&gt; heading and appends one item line per section to tbx_data,
''' tagged with the media text.
''' </summary>
Public Class frm_convert_escape_string

    Private Sub tbx_from_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbx_from.TextChanged

        ' Clearing the input returns early, so tbx_to keeps its last escaped value instead of
        ' being emptied.
        If tbx_from.Text = "" Then Exit Sub
        tbx_to.Text = Uri.EscapeDataString(Trim(tbx_from.Text))

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    End Sub

    Private Sub btn_go_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_go.Click
        Dim raw_html, store_front, media As String
        Dim url As String
        url = tbx_url.Text

        store_front = "143441-1,5"
        raw_html = GetItuneReviewData(url, store_front)
        media = tbx_media.Text
        tbx_html.Text = raw_html

        ExtractNow(raw_html, media)

    End Sub

    Private Sub ExtractNow(ByVal myhtml As String, ByVal media As String)
        Dim ArrView() As String

        Dim item_url, item_value As String
        Dim i As Integer
        Try

            item_url = ""
            ' A null char before each "<h2>" marks the split points, so element 0 holds only the
            ' text before the first heading, which the loop skips by starting at 1.
            myhtml = Replace(myhtml, "<h2>", vbNullChar & "<h2>")
            ArrView = Split(myhtml, vbNullChar)

            For i = 1 To ArrView.Length - 1
                Dim str As String = ArrView(i)
                Dim item_line As String

                item_value = ""
                ExtractHTML(str, "<h2", ">", "<", "", "", item_value, 0)

                ExtractHTML(str, "href=", """", """", "", "", item_url, 0)
                item_url = Uri.UnescapeDataString(item_url)

                ' The [value] and [url] placeholders are filled by Replace, and lines are appended
                ' without clearing tbx_data, so repeated runs accumulate.
                item_line = "<item value=""[value]""  media = """ + media + """  url=""[url]"" />"
                item_line = Replace(item_line, "[value]", item_value)
                item_line = Replace(item_line, "[url]", item_url)
                tbx_data.Text = tbx_data.Text + item_line + vbCrLf
            Next

        Catch ex As Exception
            ' Any exception stops the remaining sections, but lines already appended stay in
            ' tbx_data.
            MsgBox(ex.Message)
        End Try


    End Sub

End Class
