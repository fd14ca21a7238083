''' <summary>
''' Builds a local XML list of store countries from the store's country selector page. DownloadNow
''' fetches the page only when no file name is set or the file is missing. CollectZone then splits
''' the page into continent blocks, reads each block's heading as the zone, and hands the block to
''' CollectCountryData, which writes one Row per country entry using CountryExtract. All rows share
''' the single XmlTextWriter opened in CollectZone, so the output is one Table element closed after
''' the last block.
''' </summary>
Public Class clsDownloadStoreFront
    Private _xml_filename As String

    '6/18/2012 / Modified the URL to the new Itune URL
    Private _CountryURL As String = "http://itunes.apple.com/WebObjects/MZStore.woa/wa/countrySelectorPage"

    Public Property XMLFilename() As String
        Get
            Return _xml_filename
        End Get
        Set(ByVal value As String)
            _xml_filename = value
        End Set
    End Property

    Public Sub DownloadNow()
        If _xml_filename = "" Or Not IO.File.Exists(_xml_filename) Then
            ' A path that is set but missing is also replaced by the default file in the
            ' application folder, so XMLFilename afterwards names the file actually written.
            _xml_filename = Util.App_Path & "\StoreFront.xml"
            DownloadCodeFromITune()
        End If
    End Sub
    Private Sub CollectZone(ByVal htmltext As String)
        Try

            Dim writer As New Xml.XmlTextWriter(_xml_filename, System.Text.Encoding.UTF8)
            writer.WriteStartDocument(True)
            writer.Formatting = Xml.Formatting.Indented
            writer.Indentation = 2
            writer.WriteStartElement("Table")

            'replace element
            htmltext = Replace(htmltext, "class=""titled-container", vbNullChar & "class=""titled-container")
            Dim array_list() As String
            ' vbNullChar is put before each container marker so that Split gives one block per
            ' container. Block 0 holds the text before the first container.
            array_list = Split(htmltext, vbNullChar)
            Dim i As Integer
            For i = 0 To array_list.Length - 1
                Dim block As String = array_list(i)
                Dim zone As String = ""
                '        <div class="container-titled-more-link " body-dir="ltr">
                'Americas
                'Via<a href="http://www.apple.com/itunes/affiliates/">Apple&nbsp;Affiliates</a>
                '</div>
                Util.ExtractHTML(block, "titled-container", "<h2", ">", "<", "", zone, 0)
                '"zone" or continent name like Americas or "Europe"
                CollectCountryData(block, zone, writer)

            Next
            writer.WriteEndElement()
            writer.WriteEndDocument()
            writer.Close()
        Catch ex As Exception
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod.Name & vbNewLine & ex.Message)
        End Try

    End Sub
    Private Sub DownloadCodeFromITune()
        Dim html_text As String
        html_text = Util.GetItuneReviewData(_CountryURL, "143441-1,5")
        CollectZone(html_text)
    End Sub
    Private Sub CollectCountryData(ByVal htmltext As String, ByVal zone As String, ByVal writer As Xml.XmlTextWriter)
        ' Each country entry starts with "<div info=". Because the loop starts at index 1, the
        ' text before the first entry is skipped, and a block without entries writes no rows.
        htmltext = Replace(htmltext, "<div info=", vbNullChar & "<div info=")

        Dim array_list() As String
        array_list = Split(htmltext, vbNullChar)
        Try

            Dim i As Integer
            For i = 1 To array_list.Length - 1
                writer.WriteStartElement("Row")
                Dim row_html As String = array_list(i)
                ' Has nine slots, but CountryExtract fills only 0 to 7; the zone comes from the
                ' parameter instead.
                Dim myvalue(8) As String
                CountryExtract(row_html, myvalue)
                Util.CreateXMLItem("Country_Code", myvalue(0), writer)
                Util.CreateXMLItem("Country_Name", myvalue(1), writer)
                Util.CreateXMLItem("Store_front_Id", myvalue(2), writer)
                Util.CreateXMLItem("Store_Front", myvalue(3), writer)
                Util.CreateXMLItem("Info", myvalue(4), writer)
                Util.CreateXMLItem("Image_Hi", myvalue(5), writer)
                Util.CreateXMLItem("Image_Low", myvalue(6), writer)
                Util.CreateXMLItem("Store_Front_URL", myvalue(7), writer)
                Util.CreateXMLItem("zone", zone, writer)
                writer.WriteEndElement()
            Next
        Catch ex As Exception
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod.Name & vbNewLine & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the attributes of one country entry into fixed slots of myvalue, which must have at
    ''' least eight elements.
    ''' </summary>
    Friend Sub CountryExtract(ByVal myline As String, ByRef myvalue() As String)
        '<div link-type="16" info="us Title Store Page" storefront="143441-1,5" style="display:none;" src-swap-high-dpi="http://a2.mzstatic.com/r10/Features/43/0a/92/dj.waiqitwxs.160x160-75.jpg" src-swap="http://a1.mzstatic.com/r10/Features/43/0a/92/dj.waiqitwxs.53x53-50.jpg"/>
        '    <a href="http://www.apple.com/itunes/affiliates/" class="floated-more-link">
        '    United States</a>

        Dim info As String = ""
        Dim storefront As String = ""
        Dim bigpic As String = ""
        Dim smallpic As String = ""
        Dim countryname As String = ""
        Dim myid As String = ""
        Dim url As String = ""
        Dim code As String = ""
        Dim storefrontid As String = ""

        ' With the sample above, info yields the whole attribute "us Title Store Page", while the
        ' code call further down stops at the first space and yields "us".
        Util.ExtractHTML(myline, "<div info=", """", """", "", "", info, 0)
        Util.ExtractHTML(myline, "<div info=", "storefront=", """", """", "", storefront, 0)
        Util.ExtractHTML(myline, "<div info=", "src-swap-high-dpi=", """", """", "", bigpic, 0)
        Util.ExtractHTML(myline, "<div info=", "src-swap=", """", """", "", smallpic, 0)
        ' The country name and URL come from the country-name element that follows the div, not
        ' from the div itself.
        Util.ExtractHTML(myline, "country-name", ">", ">", "<", "", countryname, 0)
        Util.ExtractHTML(myline, "country-name", "href=", """", """", "", url, 0)
        Util.ExtractHTML(myline, "<div info=", """", " ", "", "", code, 0)
        Util.ExtractHTML(myline, "<div info=", "storeFrontId", "=", """", "", storefrontid, 0)

        myvalue(0) = code
        myvalue(1) = countryname
        myvalue(2) = storefrontid
        myvalue(3) = storefront
        myvalue(4) = info
        myvalue(5) = bigpic
        myvalue(6) = smallpic
        myvalue(7) = url

    End Sub

End Class
