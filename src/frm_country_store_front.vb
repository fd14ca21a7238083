''' <summary>
''' Downloads review page data for the typed URL and fills lst_data with one row per country using
''' clsDownloadStoreFront.CountryExtract. It then shows the row count, and Save writes the list to
''' StoreFront.xml in the application folder.
''' </summary>
Public Class frm_country_store_front

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim url As String
        Dim data_raw As String

        url = tbx_url.Text
        data_raw = GetItuneReviewData(url, "143441")
        ' One row a country, its values in the order CountryExtract gives them.
        Dim reader As New clsDownloadStoreFront
        lst_data.Items.Clear()
        ' A null char goes before each "<div info=" so that Split gives one chunk per country, and
        ' Skip(1) drops the text before the first one.
        For Each row_html As String In Split(Replace(data_raw, "<div info=", vbNullChar & "<div info="), vbNullChar).Skip(1)
            Dim myvalue(7) As String
            reader.CountryExtract(row_html, myvalue)
            lst_data.Items.Add(New ListViewItem(myvalue))
        Next

        lbl_count.Text = lst_data.Items.Count

    End Sub

    Private Sub btn_save_Click(sender As System.Object, e As System.EventArgs) Handles btn_save.Click
        Dim xml_file As String

        xml_file = App_Path() & "\StoreFront.xml"

        Listview2XML(lst_data, xml_file)


    End Sub
End Class
