' Stand-in for the online media store's hosts and the program's update server, which this machine
' cannot reach. The program gets here through a proxy setting (http_proxy=127.0.0.1:PORT), so each
' request carries the full store URL; every page and picture is computed from the request and the
' data in store.txt. Usage: mono StoreServer.exe [PORT] (default 8765).
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

Module StoreServer
    ' Fields of an item line of store.txt.
    Const I_ID = 1, I_ENTITY = 2, I_NAME = 3, I_GENRE = 4, I_DATE = 5, I_PRICE = 6, I_HD_PRICE = 7, I_ARTIST = 8
    Const I_VERSION = 9, I_SIZE = 10, I_SELLER = 11, I_COPYRIGHT = 12, I_REQUIREMENT = 13, I_DESCRIPTION = 14, I_WHATS_NEW = 15
    ' Fields of a review line.
    Const R_ITEM = 1, R_COUNTRY = 2, R_ID = 3, R_VERSION = 4, R_AUTHOR = 5, R_DATE = 6, R_RATING = 7, R_HELPFUL = 8, R_TITLE = 9, R_TEXT = 10
    Const PAGE_SIZE As Integer = 10

    Private records As New List(Of String())

    Sub Main(args() As String)
        Dim port As String = If(args.Length > 0, args(0), "8765")
        For Each line As String In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "store.txt"), Encoding.UTF8)
            If line <> "" AndAlso Not line.StartsWith("#") Then records.Add(line.Split("|"c))
        Next
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://*:" & port & "/")
        listener.Start()
        Console.WriteLine("StoreServer listening on port " & port)
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Answer(context)
            Catch ex As Exception
                Console.WriteLine(ex.ToString())
                context.Response.StatusCode = 500
            End Try
            context.Response.Close()
        Loop
    End Sub

    Private Function Lines(kind As String) As IEnumerable(Of String())
        Return records.Where(Function(r) r(0) = kind)
    End Function

    Private Sub Answer(context As HttpListenerContext)
        Dim request As HttpListenerRequest = context.Request
        Dim url As Uri = If(Uri.IsWellFormedUriString(request.RawUrl, UriKind.Absolute), New Uri(request.RawUrl), request.Url)
        Dim query As Dictionary(Of String, String) = ParseQuery(url.Query)
        Dim path As String = url.AbsolutePath
        Dim store() As String = StoreCountry(request.Headers("X-Apple-Store-Front"))
        Console.WriteLine(request.HttpMethod & " " & url.ToString())

        Dim picture_match As Match = Regex.Match(path, "/([^/]+)/(\d+)x(\d+)\.png$")
        Dim item_page As Match = Regex.Match(path, "/id(\d+)$")
        If picture_match.Success Then
            Send(context, Picture(picture_match.Groups(1).Value, CInt(picture_match.Groups(2).Value), CInt(picture_match.Groups(3).Value)), "image/png")
        ElseIf url.Host.Contains("updates") Then
            Dim file_name As String = path.Substring(path.LastIndexOf("/"c) + 1)
            If file_name = "Newversion.xml" Then
                Send(context, Encoding.UTF8.GetBytes(NewVersion()), "text/xml")
            ElseIf file_name.EndsWith("Setup.exe") Then
                ' The setup file is read from disk, by default from a path relative to the
                ' server's own folder, or from SETUP_EXE when that variable is set, instead of
                ' being downloaded from the program's update server.
                Dim setup As String = If(Environment.GetEnvironmentVariable("SETUP_EXE"), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "StubSetup", "bin", "StubSetup.exe"))
                Send(context, File.ReadAllBytes(setup), "application/octet-stream")
            Else
                context.Response.StatusCode = 404
            End If
        ElseIf path.EndsWith("/wa/search") Then
            Dim term As String = QueryValue(query, "term").ToLowerInvariant()
            SendHtml(context, ItemList(Lines("item").Where(Function(r) r(I_ENTITY) = QueryValue(query, "entity") AndAlso r(I_NAME).ToLowerInvariant().Contains(term)), store))
        ElseIf path.EndsWith("/wa/viewGenre") Then
            Dim genres = Lines("genre").Where(Function(g) g(1) = QueryValue(query, "id") AndAlso g(2) = QueryValue(query, "entity")).Select(Function(g) g(3)).ToList()
            SendHtml(context, ItemList(Lines("item").Where(Function(r) r(I_ENTITY) = QueryValue(query, "entity") AndAlso genres.Contains(r(I_GENRE))), store))
        ElseIf path.EndsWith("/wa/customerReviews") Then
            SendHtml(context, ReviewPage(QueryValue(query, "id"), store, CInt(Val(QueryValue(query, "page"))), CInt(Val(QueryValue(query, "sort")))))
        ElseIf item_page.Success AndAlso Lines("item").Any(Function(r) r(I_ID) = item_page.Groups(1).Value) Then
            SendHtml(context, ItemPage(Lines("item").First(Function(r) r(I_ID) = item_page.Groups(1).Value)))
        Else
            context.Response.StatusCode = 404
        End If
    End Sub

    Private Function ParseQuery(query As String) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For Each pair As String In query.TrimStart("?"c).Split("&"c)
            Dim parts() As String = pair.Split(New Char() {"="c}, 2)
            If parts.Length = 2 Then result(parts(0)) = Uri.UnescapeDataString(parts(1).Replace("+", " "))
        Next
        Return result
    End Function

    Private Function QueryValue(query As Dictionary(Of String, String), name As String) As String
        Return If(query.ContainsKey(name), query(name), "")
    End Function

    Private Sub Send(context As HttpListenerContext, data() As Byte, content_type As String)
        context.Response.ContentType = content_type
        context.Response.ContentLength64 = data.Length
        context.Response.OutputStream.Write(data, 0, data.Length)
    End Sub

    Private Sub SendHtml(context As HttpListenerContext, html As String)
        Send(context, Encoding.UTF8.GetBytes(html), "text/html; charset=utf-8")
    End Sub

    Private Function Html(text As String) As String
        Return text.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace("""", "&quot;")
    End Function

    ''' <summary>
    ''' The country of the store front id in the X-Apple-Store-Front header ("143441-1,5"); the
    ''' United States when there is no header.
    ''' </summary>
    Private Function StoreCountry(store_front As String) As String()
        Dim id As String = If(store_front, "143441").Split("-"c)(0)
        Return Lines("country").FirstOrDefault(Function(c) c(2) = id)
    End Function

    ''' <summary>
    ''' The item's page in the store's country; the United States' for a store without data.
    ''' </summary>
    Private Function ItemUrl(item() As String, store() As String) As String
        Dim kind As String = If(item(I_ENTITY) = "album", "album", If(item(I_ENTITY) = "ebook", "book", "app"))
        Return "http://itunes.apple.com/" & If(store Is Nothing, "us", store(3)) & "/" & kind & "/" & item(I_NAME).ToLowerInvariant().Replace(" ", "-") & "/id" & item(I_ID)
    End Function

    Private Function ImageUrl(item() As String, size As Integer) As String
        Return "http://a1.mzstatic.com/image/" & item(I_ID) & "/" & size & "x" & size & ".png"
    End Function

    ''' <summary>
    ''' A search or browse page: one lockup a item.
    ''' </summary>
    Private Function ItemList(items As IEnumerable(Of String()), store() As String) As String
        Dim page As New StringBuilder("<html><body><div class=""search-results"">" & vbLf)
        For Each item() As String In items
            page.Append("<div class=""lockup"" adam-id=""" & item(I_ID) & """>")
            page.Append("<img src=""" & ImageUrl(item, 100) & """ src-hi=""" & ImageUrl(item, 175) & """/>")
            page.Append("<a class=""name"" href=""" & ItemUrl(item, store) & """>" & Html(item(I_NAME)) & "</a>")
            page.Append("<span class=""artist"">" & Html(item(I_ARTIST)) & "</span><span class=""genre"">" & Html(item(I_GENRE)) & "</span>")
            page.Append("<span class=""date"">" & item(I_DATE) & "</span><span class=""released"">" & item(I_DATE) & "</span>")
            page.Append("<span class=""price"">" & Html(item(I_PRICE)) & "</span><span class=""hd-price"">" & Html(item(I_HD_PRICE)) & "</span></div>" & vbLf)
        Next
        Return page.Append("</div></body></html>").ToString()
    End Function

    Private Function ItemPage(item() As String) As String
        Dim genre_id As String = Lines("genre").Where(Function(g) g(3) = item(I_GENRE)).Select(Function(g) g(1)).FirstOrDefault()
        Return "<html><head><title>" & Html(item(I_NAME)) & "</title></head><body>" & vbLf &
            "<div id=""title""><h1>" & Html(item(I_NAME)) & "</h1><h2>By " & Html(item(I_ARTIST)) & "</h2></div>" & vbLf &
            "<div id=""left-stack""><img class=""artwork"" src=""" & ImageUrl(item, 175) & """/><ul class=""list"">" & vbLf &
            "<li><span class=""label"">Category: </span><a href=""http://itunes.apple.com/us/genre/id" & genre_id & """ class=""genre"">" & Html(item(I_GENRE)) & "</a></li>" & vbLf &
            "<li><span class=""label"">Released: </span>" & item(I_DATE) & "</li>" & vbLf &
            "<li><span class=""label"">Version: </span>" & Html(item(I_VERSION)) & "</li>" & vbLf &
            "<li><span class=""label"">Size: </span>" & Html(item(I_SIZE)) & "</li>" & vbLf &
            "<li><span class=""label"">Seller: </span>" & Html(item(I_SELLER)) & "</li>" & vbLf &
            "<li class=""copyright"">" & Html(item(I_COPYRIGHT)) & "</li></ul>" & vbLf &
            "<p class=""app-requirement""><span class=""label"">Requirements: </span>" & Html(item(I_REQUIREMENT)) & "</p></div>" & vbLf &
            "<div class=""product-review""><h4>Description</h4><p>" & item(I_DESCRIPTION) & "</p></div>" & vbLf &
            "<div class=""product-review""><h4>What's New in Version " & Html(item(I_VERSION)) & "</h4><p>" & item(I_WHATS_NEW) & "</p></div>" & vbLf &
            "</body></html>"
    End Function

    ''' <summary>
    ''' One page of an item's comments in the store's country, in the sort asked (1 most helpful,
    ''' 2 most favorable, 3 most critical, 4 most recent), under the rating summary of all of them.
    ''' </summary>
    Private Function ReviewPage(item_id As String, country() As String, page_number As Integer, sort As Integer) As String
        Dim page As New StringBuilder("<html><body>" & vbLf)
        Dim item() As String = Lines("item").FirstOrDefault(Function(r) r(I_ID) = item_id)
        If item Is Nothing OrElse country Is Nothing Then Return page.Append("</body></html>").ToString()
        Dim reviews = Lines("review").Where(Function(r) r(R_ITEM) = item_id AndAlso r(R_COUNTRY) = country(1)).ToList()
        Dim current = reviews.Where(Function(r) r(R_VERSION) = item(I_VERSION)).ToList()

        If reviews.Count > 0 Then
            page.Append("<div class=""rating-summary"">" & vbLf)
            page.Append(Histogram(country(4), current))
            page.Append(Histogram(country(5), reviews))
            page.Append("<div class=""customer-reviews""><a class=""active"">Current Version (" & current.Count & ")</a> <a>All Versions (" & reviews.Count & ")</a></div>" & vbLf)
            page.Append("</div>" & vbLf)
        End If

        Dim sorted As IEnumerable(Of String())
        Select Case sort
            Case 1
                sorted = reviews.OrderByDescending(Function(r) CInt(r(R_HELPFUL))).ThenByDescending(Function(r) r(R_DATE))
            Case 2
                sorted = reviews.OrderByDescending(Function(r) CInt(r(R_RATING))).ThenByDescending(Function(r) r(R_DATE))
            Case 3
                sorted = reviews.OrderBy(Function(r) CInt(r(R_RATING))).ThenByDescending(Function(r) r(R_DATE))
            Case Else
                sorted = reviews.OrderByDescending(Function(r) r(R_DATE))
        End Select
        For Each review() As String In sorted.Skip((Math.Max(page_number, 1) - 1) * PAGE_SIZE).Take(PAGE_SIZE)
            page.Append("<div class=""customer-review""><span class=""customerReviewTitle"">" & Html(review(R_TITLE)) & "</span>")
            page.Append("<div class=""rating"" aria-label=""" & review(R_RATING) & " stars""></div>")
            page.Append("<span class=""user-info"">by <a class=""reviewer"">" & Html(review(R_AUTHOR)) & "</a>")
            If review(R_VERSION) <> "" Then page.Append(" - <span class=""version"">Version " & review(R_VERSION) & "</span>")
            page.Append(" - <span class=""date"">" & DateTime.Parse(review(R_DATE)).ToString("MMM d, yyyy", Globalization.CultureInfo.InvariantCulture) & "</span></span>")
            page.Append("<p class=""content"">" & Html(review(R_TEXT)) & "</p>")
            page.Append("<span class=""helpful"">" & review(R_HELPFUL) & " of " & review(R_HELPFUL) & " customers found this review helpful</span>")
            page.Append("<a class=""report"" review-id=""" & review(R_ID) & """>Report a Concern</a></div>" & vbLf)
        Next
        Return page.Append("</body></html>").ToString()
    End Function

    ''' <summary>
    ''' Average, count and the five star counts of the comments given, under the heading.
    ''' </summary>
    Private Function Histogram(heading As String, reviews As List(Of String())) As String
        Dim average As Double = If(reviews.Count = 0, 0, reviews.Average(Function(r) CInt(r(R_RATING))))
        Dim text As New StringBuilder("<div class=""ratings-histogram""><h4>" & heading & "</h4>" & vbLf)
        text.Append("<div class=""rating"" aria-label='" & (Math.Round(average * 2) / 2).ToString(Globalization.CultureInfo.InvariantCulture) & " stars, " & reviews.Count & " Ratings'></div>")
        text.Append("<span class=""rating-count"">" & reviews.Count & " Ratings</span>" & vbLf)
        For stars As Integer = 5 To 1 Step -1
            Dim star_text As String = stars.ToString()
            text.Append("<div class=""vote"" aria-label=""" & stars & " stars, " & reviews.Where(Function(r) r(R_RATING) = star_text).Count() & " ratings""></div>" & vbLf)
        Next
        Return text.Append("</div>" & vbLf).ToString()
    End Function

    ''' <summary>
    ''' Newversion.xml from the update lines; the setting UPDATE_VERSION replaces the version.
    ''' </summary>
    Private Function NewVersion() As String
        Dim xml As New StringBuilder("<?xml version=""1.0"" encoding=""utf-8""?>" & vbLf & "<Table><Row>" & vbLf)
        For Each field() As String In Lines("update")
            Dim value As String = field(2)
            ' In this stub the version in Newversion.xml can be replaced at run time through
            ' UPDATE_VERSION, so an update can be offered without editing store.txt.
            If field(1) = "version" AndAlso Environment.GetEnvironmentVariable("UPDATE_VERSION") <> "" Then value = Environment.GetEnvironmentVariable("UPDATE_VERSION")
            xml.Append("<" & field(1) & ">" & Html(value) & "</" & field(1) & ">" & vbLf)
        Next
        Return xml.Append("</Row></Table>").ToString()
    End Function

    ''' <summary>
    ''' A PNG of the size asked, its colour and letters taken from the item id or country code.
    ''' </summary>
    Private Function Picture(key As String, width As Integer, height As Integer) As Byte()
        ' This stub draws each picture from the key in the request: a square coloured from the
        ' key's hash, with the item's first letter or the key itself written on it, capped at 512
        ' pixels a side. The store's image host serves the item's actual artwork instead.
        Dim item() As String = Lines("item").FirstOrDefault(Function(r) r(I_ID) = key)
        Dim label As String = If(item Is Nothing, key, item(I_NAME).Substring(0, 1))
        Dim hash As Integer = key.GetHashCode()
        Using bmp As New Drawing.Bitmap(Math.Min(width, 512), Math.Min(height, 512))
            Using g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp)
                g.Clear(Drawing.Color.FromArgb(255, hash And &HFF, (hash >> 8) And &HFF, (hash >> 16) And &HFF))
                Using font As New Drawing.Font(Drawing.FontFamily.GenericSansSerif, Math.Max(6, bmp.Height \ 4))
                    g.DrawString(label, font, Drawing.Brushes.White, 2, 2)
                End Using
            End Using
            Using stream As New MemoryStream
                bmp.Save(stream, Drawing.Imaging.ImageFormat.Png)
                Return stream.ToArray()
            End Using
        End Using
    End Function
End Module
