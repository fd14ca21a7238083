''' <summary>
''' Downloads an app's store page as text with GetWebFileAsText, then fills each ByRef output
''' through ExtractHTML calls keyed on markers in the page, such as "Version:" or class names.
''' Description and what's-new text are wrapped in paragraph tags. Rating strings are split at a
''' comma into score and count, then stripped of words so only numbers remain. Any exception is
''' logged and the function returns False, and fields filled before the failure keep their values.
''' </summary>
Public Class clsAppInfo

    Public Function CollectAppInfo(ByVal app_url As String, ByRef category As String, ByRef version As String, ByRef size As String, _
                                    ByRef seller As String, ByRef copyright As String, ByRef requirements As String, _
                                    ByRef description As String, ByRef whats_new As String, ByRef rating As String, _
                                    ByRef rate_count As String, ByRef rating_all As String, ByRef rate_count_all As String) As Boolean
        Try
            'fn(in:url, out:htmltext as string)
            Dim html_text As String = GetWebFileAsText(app_url, False)
            'fn(in:htmltext, out:category xml tag as string)
            '******Issue 1.0.5, category html
            '<a href="http://itunes.apple.com/us/genre/ios-education/id6017?mt=8" class="genre">
            ExtractHTML(html_text, "class=""genre""", ">", "<", "", "", category, 0)
            ' If the first marker pattern yields nothing, the genre is read again using the href=
            ' marker instead.
            If category = "" Then
                ExtractHTML(html_text, "class=""genre""", "href=", ">", "<", "", category, 0)
            End If

            ExtractHTML(html_text, "Version:", ">", "<", "", "", version, 0)
            ExtractHTML(html_text, "Size:", ">", "<", "", "", size, 0)
            ExtractHTML(html_text, "Seller:", ">", "<", "", "", seller, 0)
            'xml tag must have 255 or less charactor!!!!
            ExtractHTML(html_text, "copyright", ">", "<", "", "", copyright, 0)
            '臨時に安定したではない　バグあリます
            ExtractHTML(html_text, "class=""app-requirement", "</span", ">", "<", "", requirements, 0)

            ExtractHTML(html_text, "class=""product-review", "<h4", "<p", "</p>", "", description, 0)
            ' Takes the same markers as the description call with one more
            ' "class=""product-review" step before them, so the two fields come from different
            ' places in the page.
            ExtractHTML(html_text, "class=""product-review", "class=""product-review", "<h4", "<p", "</p>", whats_new, 0)
            'ver issue 1.0.32
            If description <> "" Then description = "<p" & description & "</p>"
            If whats_new <> "" Then whats_new = "<p" & whats_new & "</p>"

            Dim rating_string As String
            rating_string = ""
            Dim i As Integer
            Dim rating_all_string As String = ""
            ' Splits at the first comma, so "4 stars,120 Ratings" gives rating "4 stars" and
            ' rate_count "120 Ratings". Mid keeps at most 100 characters after the comma, and a
            ' string with no comma clears both outputs.
            i = InStr(rating_string, ",")
            If i > 0 Then
                rating = Mid(rating_string, 1, i - 1)
                rate_count = Mid(rating_string, i + 1, 100)
            Else
                rating = ""
                rate_count = ""
            End If
            '******0.5
            i = 0
            i = InStr(rating_all_string, ",")
            If i > 0 Then
                rating_all = Mid(rating_all_string, 1, i - 1)
                rate_count_all = Mid(rating_all_string, i + 1, 100)
            Else
                rating_all = ""
                rate_count_all = ""
            End If

            If InStr(rate_count, "Rating") > 0 Then
                ' "Ratings" is removed before "Rating" so no stray "s" is left; "120 Ratings"
                ' becomes "120 " with its space kept.
                rate_count = Replace(rate_count, "Ratings", "")
                rate_count = Replace(rate_count, "Rating", "")
            End If
            If InStr(rate_count_all, "Rating") > 0 Then
                rate_count_all = Replace(rate_count_all, "Ratings", "")
                rate_count_all = Replace(rate_count_all, "Rating", "")
            End If
            'remove rating text
            If InStr(LCase(rating), "star") > 0 Then
                rating = Replace(rating, "stars", "")
                rating = Replace(rating, "star", "")
                rating = Replace(rating, "Stars", "")
                rating = Replace(rating, "Star", "")
                rating = Replace(rating, "and a half", ".5")
                rating = Replace(rating, " ", "")
            End If
            If InStr(LCase(rating_all), "star") > 0 Then
                rating_all = Replace(rating_all, "stars", "")
                rating_all = Replace(rating_all, "star", "")
                rating_all = Replace(rating_all, "Stars", "")
                rating_all = Replace(rating_all, "Star", "")
                rating_all = Replace(rating_all, "and a half", ".5")
                rating_all = Replace(rating_all, " ", "")
            End If

        Catch ex As Exception
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod.Name & vbNewLine & ex.Message)
            Return False
        End Try
        Return True

    End Function

End Class
