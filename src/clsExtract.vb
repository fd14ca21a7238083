' Builds two DataTables from a store's customer-review web pages: one row per review, and one
' summary row per country. InitReviewTable and InitSummaryTable must run first. They create the
' tables that AddReview and AddSummary write to, and InitReviewTable sets the start time that
' Status reports from. GetReview loops over the configured countries and pages and calls
' CollectReview for each page. CollectReview fetches the HTML, splits it into one chunk per review
' and has ExtractReview fill an eight-slot row for each chunk, while ExtractSummary fills the
' rating slots of the summary row. Progress is written to the ListView in _status, which must be
' assigned before anything calls Status.
Imports System.Console
Imports System.Windows.Forms.ListView

Public Class clsExtract
    Private _app_id As String
    Private _media As String

    ''' <summary>
    ''' _table gets the eight review columns built in InitReviewTable, and _table_summary gets the
    ''' 21 per-country columns built in InitSummaryTable. The Init methods replace these tables with
    ''' new ones rather than clearing them.
    ''' </summary>
    Private _table, _table_summary As DataTable
    ''' <summary>
    ''' Set only in InitReviewTable, so every elapsed time shown by Status counts from the last
    ''' review-table reset.
    ''' </summary>
    Private start_time As DateTime
    Public _status As ListView

    Public Property media() As String
        Get
            Return _media
        End Get
        Set(ByVal value As String)
            _media = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the message as whole seconds since start_time plus the text, so a call made 12
    ''' seconds after InitReviewTable shows "12 secs:Waiting..". It then appends the item, scrolls
    ''' to the last item and repaints the list at once.
    ''' </summary>
    Private Sub Status(message As String)
        Dim row As ListViewItem
        Dim duration As Integer
        duration = DateDiff(DateInterval.Second, start_time, Now())
        Dim str As String = duration & " secs:" & message
        row = New ListViewItem(str)
        _status.Items.Add(row)
        _status.EnsureVisible(_status.Items.Count - 1)
        _status.Refresh()

    End Sub

    Public Property app_id() As String
        Get
            Return _app_id
        End Get
        Set(ByVal Value As String)
            _app_id = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the live table object, so rows that AddReview adds later also appear in a table
    ''' already handed out. Setting it changes which table AddReview fills.
    ''' </summary>
    Public Property GetReviewTable() As System.Data.DataTable
        Get
            Return _table
        End Get
        Set(ByVal Value As System.Data.DataTable)
            _table = Value
        End Set
    End Property
    Public Property GetSummaryTable() As System.Data.DataTable
        Get
            Return _table_summary
        End Get
        Set(ByVal Value As DataTable)
            _table_summary = Value
        End Set
    End Property

    Public Function InitReviewTable() As Boolean
        ' On the first call _table is Nothing, so Dispose throws, the catch returns False, and the
        ' result is ignored here. The new table is created either way.
        DisposeReviewTable()
        _table = New DataTable
        start_time = Now
        Status("Initial review table")


        Dim header As String
        header = ""
        Dim media_kind As String
        media_kind = obj_media.GetMedia(_media).Kind

        ' The two header strings differ only in the leading number of the Version entry (80 for
        ' kind 11, 0 otherwise). Both branches add the same eight columns in the same order, which
        ' matches the slots ExtractReview fills.
        Select Case media_kind
            Case 11
                header = "0:Review ID:String,50:Country:String,50:Version:String,80:By:String,80:Date:String,80:Rating:String,100:Title:String,1000:Content:String"
            Case Else
                header = "0:Review ID:String,50:Country:String,0:Version:String,80:By:String,80:Date:String,80:Rating:String,100:Title:String,1000:Content:String"


        End Select
        Dim data() As String

        ' Each entry is "number:name:type". For example, "80:Rating:String" splits into
        ' {"80","Rating","String"} and adds a String column named Rating.
        data = Split(header, ",")

        Dim i As Integer
        Dim v As String
        Dim ss() As String
        Dim position As Integer
        Dim name_field, type_field As String

        For i = 0 To data.Length - 1
            v = data(i)
            ss = Split(v, ":")
            position = CInt(ss(0))
            name_field = ss(1)
            type_field = ss(2)
            ' Only String, Decimal/Numeric and DateTime are mapped. Any other type word falls to
            ' the last branch, where DataTable gives the column its default String type.
            If type_field = "String" Then
                _table.Columns.Add(name_field, GetType(String))
            ElseIf type_field = "Decimal" Or type_field = "Numeric" Then
                _table.Columns.Add(name_field, GetType(Decimal))
            ElseIf type_field = "DateTime" Then
                _table.Columns.Add(name_field, GetType(DateTime))
            Else
                _table.Columns.Add(name_field)
            End If
        Next

        Return True

    End Function
    Public Function InitSummaryTable() As Boolean
        ' Like DisposeReviewTable, this returns False on the first call because the table is still
        ' Nothing, and the result is not used.
        DisposeSummaryTable()
        _table_summary = New DataTable
        Status("Initial summary table")

        Dim header As String
        ' The tabs follow the commas, so they end up in front of the leading number and the column
        ' names stay clean. The 21 entries match the 21 slots of tmp(20) in GetReview: slots 0 to
        ' 2 are set there, and slots 3 to 20 are set by ExtractSummary.
        header = "0:Id:String,	50:Name:String,	50:Code:String,	50:Review Count(Current Version):String,	50:Review Count (All):String,	0:Total Count:String,	50:Rating (Current):String,	50:Rating Count(Current):String,	50:Rating (All):String,	50:Rating Count(All):String,	0:Count per Page:String" & _
        ",	50:Current Version 5 Stars:String,	50:Current Version 4 Stars:String,	50:Current Version 3 Stars:String,	50:Current Version 2 Stars:String,	50:Current Version 1 Star:String" & _
        ",	50:All Version 5 Stars:String,	50:All Version 4 Stars:String,	50:All Version 3 Stars:String,	50:All Version 2 Stars:String,	50:All Version 1 Star:String"


        Dim data() As String

        data = Split(header, ",")

        Dim i As Integer
        Dim v As String
        Dim ss() As String
        Dim position As Integer
        Dim name_field, type_field As String
        For i = 0 To data.Length - 1
            v = data(i)
            ss = Split(v, ":")
            position = CInt(ss(0))
            name_field = ss(1)
            type_field = ss(2)
            If type_field = "String" Then
                _table_summary.Columns.Add(name_field, GetType(String))
            ElseIf type_field = "Decimal" Or type_field = "Numeric" Then
                _table_summary.Columns.Add(name_field, GetType(Decimal))
            ElseIf type_field = "DateTime" Then
                _table_summary.Columns.Add(name_field, GetType(DateTime))
            Else
                _table_summary.Columns.Add(name_field)
            End If
        Next

        Return True

    End Function
    Private Function DisposeReviewTable() As Boolean
        Try
            _table.Dispose()
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    Private Function DisposeSummaryTable() As Boolean
        Try
            _table_summary.Dispose()
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' The values are placed by position into the eight review columns. An array longer than the
    ''' column count makes DataTable raise an exception, which the caller's catch turns into False.
    ''' </summary>
    Public Function AddReview(a_value() As String) As Boolean
        _table.Rows.Add(a_value)
        Return True
    End Function
    Public Function AddSummary(a_value() As String) As Boolean
        _table_summary.Rows.Add(a_value)
        Return True
    End Function



    Private Sub GetReviewNow()
        GetReview()

    End Sub
    ''' <summary>
    ''' Reads every country in obj_config.country_of_review in turn, page by page, adding review
    ''' rows and one summary row per country. It returns False only when an exception escapes;
    ''' cancellation and the registration cap both return True.
    ''' </summary>
    Public Function GetReview() As Boolean
        Dim number_of_review As String = obj_config.number_of_review
        Dim sort As Integer = obj_config.Sort_By_Int
        Dim grand_total As Integer
        Try

            Dim country() As String = Split(obj_config.country_of_review, ",")
            Dim mycnt, mytotal As Integer
            Dim country_index, page_to_query As Integer
            Dim isOK As Boolean

            mytotal = Val(Replace(number_of_review, "Last", ""))
            ' The page count assumes ten reviews per page, so "Last 100" gives Val 100 and 10
            ' pages. A part page counts as a page, so 25 gives 3 pages.
            page_to_query = CInt(Math.Ceiling(mytotal / 10))
            ' A setting with no number, such as just "Last", gives Val 0 and so 1000 pages. With a
            ' target of 0, CollectReview sets no row limit, so paging ends only when a page has no
            ' reviews or a cap applies.
            If page_to_query = 0 Then page_to_query = 1000

            Dim cnt_country As Integer = country.Length
            ' A cancel left over from an earlier reading is cleared so this one does not start
            ' cancelled.
            GB_cancel = False
            For country_index = 0 To cnt_country - 1
                ' Reset for each country, so the target from number_of_review applies to each
                ' country separately and is not a total across countries.
                mycnt = 0
                ' Each code in country_of_review is mapped to its store front.
                Dim myStoreFront As clsStoreFront.StrucStoreFront = obj_StoreFront.GetCodeByCountryCode(country(country_index))
                grand_total += mycnt
                Dim isFirst As Boolean

                ' The summary row is added once per country, from the first page, even when
                ' CollectReview reported False for that page.
                isFirst = True

                For page As Integer = 1 To page_to_query


                    ' A cancel during this reading stops it before the next page. Rows read so
                    ' far stay in the tables.
                    If GB_cancel Then
                        GB_cancel = False
                        Return True
                    End If
                    Status("Waiting..")

                    DelayRandom(1000)
                    If Not obj_Registration.IsRegistered() Then
                        ' This is checked before each page and, in CollectReview, before each row,
                        ' so an unregistered run keeps at most 40 review rows.
                        If _table.Rows.Count >= 40 Then
                            Return True
                        End If
                    End If


                    ' A new 21-slot summary row is built for each page. ExtractSummary fills it on
                    ' every page, because b_summary is passed True, but only the first page's copy
                    ' is added.
                    Dim tmp(20) As String


                    tmp(0) = _app_id
                    tmp(1) = myStoreFront.country_name
                    tmp(2) = myStoreFront.country_code

                    ' mycnt is passed ByRef as the running review count for this country and rises
                    ' by one per review added. A False result ends this country's pages.
                    isOK = CollectReview(_app_id, myStoreFront.store_front, myStoreFront.country_code, myStoreFront.country_name, sort, page, mytotal, mycnt, tmp, True, False, True)
                    Status("Reading " & myStoreFront.country_name & "(" & country_index + 1 & "/" & cnt_country & "), comment count:" & mycnt)
                    If isFirst Then
                        AddSummary(tmp)
                    End If
                    isFirst = False
                    ' Leaves only the page loop, so the next country is still read.
                    If Not isOK Then Exit For
                Next
            Next

        Catch ex As Exception
            ' An exception ends the whole reading. Rows already added to both tables stay in
            ' place.
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message)
            Status("Error in :" & System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message)
            Return False
        End Try
        Return True

    End Function
    ''' <summary>
    ''' Fetches one comment page, optionally fills a_summary from it, and adds each review not
    ''' already seen on this page. It returns False when the page has no reviews, when the target
    ''' count or the unregistered cap is passed, or on an error, and callers treat False as the end
    ''' of that country.
    ''' </summary>
    Public Function CollectReview(app_id As String, store_front As String, _
                                  country_code As String, country_name As String, _
                                  sort As Integer, page As Integer, _
                                  ByRef target_number_of_review As Integer, _
                                  ByRef total_number_of_review As Integer, _
                                  ByRef a_summary() As String, ByVal b_summary As Boolean, _
                                  ByVal b_xml As Boolean, ByVal b_list As Boolean) As Boolean
        Try


            Dim content_array() As String
            Dim url, myhtml As String

            Dim media As clsMedia.StrucMedia = obj_media.GetMedia(_media)
            Dim media_kind As String = media.Kind
            ' The media kind, item id, page number and sort order go into the query string, and
            ' the [app_id] placeholder is replaced on the next line.
            url = "http://ax.itunes.apple.com/WebObjects/MZStore.woa/wa/customerReviews?displayable-kind=" & media_kind & "&id=[app_id]" & "&page=" & page & "&sort=" & sort
            url = Replace(url, "[app_id]", app_id)
            myhtml = GetItuneReviewData(url, store_front)
            ' Error text from the fetch is only shown. The check that follows then decides whether
            ' to go on.
            If Strings.Left(myhtml, 5) = "Error" Then
                Status(myhtml)
            End If
            ' A page without any review-title marker ends paging, and this is how an open-ended
            ' 1000-page run stops.
            If InStr(myhtml, "customerReviewTitle") = 0 Then Return False
            ' A NUL character is put in front of every review-title marker so that the Split below
            ' cuts the page into one chunk per review.
            myhtml = Replace(myhtml, "customerReviewTitle", vbNullChar + "customerReviewTitle")

            If b_summary Then
                ExtractSummary(myhtml, a_summary, country_code)
            End If


            ' Chunk 0 is the page text before the first review, so the loop starts at 1. A page
            ' with ten reviews gives eleven chunks, read as i = 1 to 10.
            content_array = Split(myhtml, vbNullChar)
            Dim i As Integer
            ' Holds the IDs added from this page, stored at the same index i as the chunk, so slot
            ' 0 is never filled. Only IDs from this one page are compared.
            Dim a_review(30) As String
            For i = 1 To content_array.Length - 1
                Dim tmp(7) As String
                ExtractReview(content_array(i), tmp, country_name, CInt(media_kind))

                If b_list AndAlso Not IsIdExist(a_review, tmp(0)) Then
                    total_number_of_review = total_number_of_review + 1

                    ' With a target of 25, the 26th new review raises the count to 26, which is
                    ' greater than 25, so the method returns before adding it. At most 25 rows are
                    ' added, and the count passed back ends at 26.
                    If target_number_of_review > 0 Then
                        If total_number_of_review > target_number_of_review Then
                            Return False
                        End If
                    End If
                    ' Together with the check in GetReview, this keeps an unregistered run at 40
                    ' review rows or fewer.
                    If _table.Rows.Count >= 40 AndAlso Not obj_Registration.IsRegistered() Then Return False
                    a_review(i) = tmp(0)
                    AddReview(tmp)
                End If
                tmp = Nothing
            Next


        Catch ex As Exception
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Appends one line per call, "country,ratingss,ratings", to tag.txt in the application folder.
    ''' Any error is swallowed.
    ''' </summary>
    Private Sub CollectTagingWord(myhtml As String, country_code As String)
        Dim ratingss, ratings As String
        ratingss = ""
        ratings = ""

        Dim tag_file As String = App_Path() & "\tag.txt"
        Try
            ExtractHTML(myhtml, "class=""ratings-histogram", "aria-label=", ">", "<", "", ratingss, 200)
            ExtractHTML(myhtml, "class=""ratings-histogram", "class=""ratings-histogram", "aria-label=", ">", "<", ratings, 0)
            My.Computer.FileSystem.WriteAllText(tag_file, country_code & "," & ratingss & "," & ratings & vbCrLf, True)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Linear scan. VB string equality treats Nothing as equal to "", so an empty ID matches the
    ''' unfilled slot 0 and that review is skipped. The final Return True is reached only when the
    ''' scan throws.
    ''' </summary>
    Private Function IsIdExist(a_id() As String, id As String) As Boolean
        Try
            For Each a As String In a_id
                If a = id Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception

        End Try

        Return True

    End Function
    Private Function GetVersionTag(country_code As String, ByRef tag_current As String, ByRef tag_all As String) As Boolean
        Try
            ' Maps a three-letter country code to the localized labels that mark the
            ' current-version and all-versions rating blocks on that store's page. Several
            ' Spanish-speaking codes share one pair, as do the German-speaking ones.
            Select Case country_code
                Case "KOR"
                    tag_current = "현재 버전의 평균 평가"
                    tag_all = "모든 버전의 평균 평가"
                Case "CHN"
                    tag_current = "当前版本的平均评分"
                    tag_all = "所有版本的平均评分"
                Case "JPN"
                    tag_current = "現行バージョンの平均評価"
                    tag_all = "すべてのバージョンの平均評価"
                Case "RUS"
                    tag_current = "Средняя оценка текущей версии"
                    tag_all = "Средняя оценка для всех версий"
                Case "ITA"
                    tag_current = "Valutazione media per la versione attuale"
                    tag_all = "Valutazione media per tutte le versioni"
                Case "ARG", "BOL", "CHL", "COL", "CRI", "DOM", "ECU", "ESP", "GTM", "HND", "MEX", "NIC", "PAN", "PER", "PRY", "SLV", "VEN"
                    tag_current = "Promedio de valoración de la versión actual"
                    tag_all = "Promedio de valoración de todas las versiones"
                Case "FRA"
                    tag_current = "Note moyenne de la version actuelle"
                    tag_all = "Note moyenne de toutes les versions"
                Case "SWE"
                    tag_current = "Genomsnittligt betyg för den här versionen"
                    tag_all = "Genomsnittligt betyg för alla versioner"
                Case "NLD"
                    tag_current = "Gemiddelde waardering voor de huidige versie"
                    tag_all = "Gemiddelde waardering voor alle versies"
                Case "DEU", "AUT", "CHE"
                    tag_current = "Durchschnittliche Bewertung für die aktuelle Version"
                    tag_all = "Durchschnittliche Bewertung für alle Versionen"
                Case "PRT"
                    tag_current = "Classificação média da versão actual"
                    tag_all = "Classificação média de todas as versões"
                Case "BRA"
                    tag_current = "Avaliação média para a versão atual"
                    tag_all = "Avaliação média para todas as versões"
                ' Codes not listed get the English labels, which are the same defaults
                ' ExtractSummary starts with.
                Case Else
                    tag_current = "Average rating for the current version"
                    tag_all = "Average rating for all versions"
            End Select

        Catch ex As Exception
            tag_current = "Average rating for the current version"
            tag_all = "Average rating for all versions"
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Fills the eight review slots, in the column order of InitReviewTable, from one review's
    ''' chunk of a comment page. The version is read for apps (kind 11) only.
    ''' </summary>
    Public Function ExtractReview(MyReview As String, ByRef a_review() As String, country_name As String, media_kind As Integer) As Boolean
        Dim title, rating, by, version, review_date, content As String
        title = "" : rating = "" : by = "" : version = "" : review_date = "" : content = ""

        ' The ID goes straight into slot 0, so CollectReview can test tmp(0) for duplicates as
        ' soon as this method returns.
        ExtractHTML(MyReview, "review-id=", """", """", "", "", a_review(0), 0)
        ExtractHTML(MyReview, "customerReviewTitle", ">", "<", "", "", title, 0)
        ExtractHTML(MyReview, "class=""rating""", "aria-label=", """", """", "", rating, 0)
        ExtractHTML(MyReview, "class=""reviewer""", ">", "<", "", "", by, 0)
        If media_kind = 11 Then
            ExtractHTML(MyReview, "class=""version""", ">", "Version ", "<", "", version, 0)
        End If
        ExtractHTML(MyReview, "class=""date""", ">", "<", "", "", review_date, 0)
        ExtractHTML(MyReview, "class=""content""", ">", "</p>", "", "", content, 0)

        a_review(1) = country_name
        a_review(2) = version
        ' Html2Text is applied only to the reviewer, title and content. The date and rating are
        ' stored as extracted.
        a_review(3) = Html2Text(by)
        a_review(4) = review_date
        a_review(5) = rating
        a_review(6) = Html2Text(title)
        a_review(7) = Html2Text(content)
        Return True
    End Function

    ''' <summary>
    ''' Fills slots 3 to 20 of a summary row from one comment page, for the rating blocks whose
    ''' localized label is present. It returns False, leaving those slots untouched, when neither
    ''' label appears or when an exception occurs.
    ''' </summary>
    Public Function ExtractSummary(MyReview As String, ByRef a_summary() As String, country_code As String) As Boolean
        Dim cnt As Integer

        Dim review_volume, rating_volume As String
        review_volume = "" : rating_volume = ""

        Dim review_volume_all, rating_volume_all As String
        review_volume_all = "" : rating_volume_all = ""

        Dim review_previous_volume, checktext As String
        review_previous_volume = "" : checktext = ""

        Try
            Dim word_v, version1, version2, version3, version4, version5 As String
            Dim word_all, all1, all2, all3, all4, all5 As String
            word_v = "Average rating for the current version"
            word_all = "Average rating for all versions"

            ' Get Version and Language Tagging Word
            GetVersionTag(country_code, word_v, word_all)

            ' If neither label is on the page, the method returns before any slot is written.
            If InStr(MyReview, word_all) = 0 Then
                If InStr(MyReview, word_v) = 0 Then
                    Return False
                End If
            End If
            If InStr(MyReview, word_v) > 0 Then
                ExtractHTML(MyReview, "ratings-histogram", "aria-label", "'", ",", "", rating_volume, 0)
                ExtractHTML(MyReview, "ratings-histogram", "rating-count", ">", "<", "", review_volume, 0)
                ' "Ratings" is removed before "Rating". In the other order, "12 Ratings" would
                ' become "12 s".
                review_volume = Replace(review_volume, "Ratings", "")
                review_volume = Replace(review_volume, "Rating", "")
            End If

            If InStr(MyReview, word_all) > 0 Then
                ExtractHTML(MyReview, word_all, "aria-label", "'", ",", "", rating_volume_all, 0)
                ExtractHTML(MyReview, word_all, "rating-count", ">", "<", "", review_volume_all, 0)
                review_volume_all = Replace(review_volume_all, "Ratings", "")
                review_volume_all = Replace(review_volume_all, "Rating", "")
            End If

            If InStr(MyReview, "customer-reviews") > 0 Then
                ' The two reads use different start and end markers on the same customer-reviews
                ' block. Their results go to slots 3 and 4.
                ExtractHTML(MyReview, "customer-reviews", "class=""active", "(", ")", "", review_previous_volume, 500)

                ExtractHTML(MyReview, "customer-reviews", "class=""active", ")", "(", ")", checktext, 1000)
            End If

            ' Get Current Version Count
            version5 = ""
            version4 = ""
            version3 = ""
            version2 = ""
            version1 = ""
            ' The same pos variable is passed as both the start and the ninth argument, so the
            ' five calls are chained in sequence. The first call is anchored on the label with a
            ' 600 limit, and its results fill the 5-star through 1-star values in that order.
            If InStr(MyReview, word_v) > 0 Then
                Dim pos As Integer = 1
                ExtractHTML_W_Position(MyReview, 1, word_v, "class=""vote""", "aria-label=", ", ", " ", version5, pos, 600)


                ExtractHTML_W_Position(MyReview, pos, "class=""vote""", "aria-label=", ", ", " ", "", version4, pos, 200)

                ExtractHTML_W_Position(MyReview, pos, "class=""vote""", "aria-label=", ", ", " ", "", version3, pos, 200)

                ExtractHTML_W_Position(MyReview, pos, "class=""vote""", "aria-label=", ", ", " ", "", version2, pos, 200)
                ExtractHTML_W_Position(MyReview, pos, "class=""vote""", "aria-label=", ", ", " ", "", version1, pos, 200)
            End If


            ' Get All Version Count
            all5 = ""
            all4 = ""
            all3 = ""
            all2 = ""
            all1 = ""
            ' Same chain as above, anchored on the all-versions label. When that label is absent,
            ' the five values stay "".
            If InStr(MyReview, word_all) > 0 Then
                Dim pos As Integer = 1
                ExtractHTML_W_Position(MyReview, 1, word_all, "class=""vote""", "aria-label=", ", ", " ", all5, pos, 600)


                ExtractHTML_W_Position(MyReview, pos, "class=""vote""", "aria-label=", ", ", " ", "", all4, pos, 200)

                ExtractHTML_W_Position(MyReview, pos, "class=""vote""", "aria-label=", ", ", " ", "", all3, pos, 200)

                ExtractHTML_W_Position(MyReview, pos, "class=""vote""", "aria-label=", ", ", " ", "", all2, pos, 200)
                ExtractHTML_W_Position(MyReview, pos, "class=""vote""", "aria-label=", ", ", " ", "", all1, pos, 200)
            End If


            ' The slots follow the summary header: 3 Review Count(Current Version), 4 Review Count
            ' (All), 5 Total Count, 6 Rating (Current), 7 Rating Count(Current), 8 Rating (All), 9
            ' Rating Count(All), 10 Count per Page, then 11 to 15 for the current-version 5 to 1
            ' stars and 16 to 20 for the all-version 5 to 1 stars.
            a_summary(3) = review_previous_volume
            a_summary(4) = checktext
            a_summary(5) = review_volume_all
            a_summary(6) = rating_volume
            a_summary(7) = review_volume
            a_summary(8) = rating_volume_all
            a_summary(9) = review_volume_all

            a_summary(10) = cnt
            a_summary(11) = version5
            a_summary(12) = version4
            a_summary(13) = version3
            a_summary(14) = version2
            a_summary(15) = version1
            a_summary(16) = all5
            a_summary(17) = all4
            a_summary(18) = all3
            a_summary(19) = all2
            a_summary(20) = all1

        Catch ex As Exception
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message)
            Return False
        End Try
        Return True
    End Function


End Class
