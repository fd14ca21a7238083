''' <summary>
''' Sends text to web translation pages hosted in two WebBrowser controls. Init turns from_language
''' and to_language into codes through clsTranslate, builds a URL with from_text and loads it in
''' web; ReadTranslate then takes the text of that page's result_box element. Loading the form opens
''' the Bing translator in bing. Each finished load there starts timer_bing, and its tick puts
''' from_text into the page's input box and clicks its translate button. The properties need to be
''' set before Init runs or before the Bing page finishes loading.
''' </summary>
Public Class frm_translate
    Private obj_language As New clsTranslate
    Private _from_text As String               'from text to be translate
    Private _from_language As String
    Private _to_language As String
    Private num_tick As Integer = 0
    Private b_ok_to_auto_translate As Boolean = False

    Public Property from_text() As String
        Get
            from_text = _from_text
        End Get
        Set(ByVal value As String)
            _from_text = value
        End Set
    End Property


    Public Property from_language() As String
        Get
            from_language = _from_language
        End Get
        Set(ByVal value As String)
            _from_language = value
        End Set
    End Property

    Public Property to_language() As String
        Get
            to_language = _to_language
        End Get
        Set(ByVal value As String)
            _to_language = value
        End Set
    End Property

    Private Function ReadTranslate() As String
        ' The page in web must already hold an element with id result_box; otherwise
        ' GetElementById returns Nothing and reading OuterText throws.
        Dim element As HtmlElement = web.Document.GetElementById("result_box")
        Return element.OuterText
    End Function

    Public Sub Init()
        Dim from_code As String = obj_language.GetCode(_from_language)
        Dim to_code As String = obj_language.GetCode(_to_language)
        Dim url_str As String = obj_language.ConstructTranslateURL(_from_text, from_code, to_code)
        web.Navigate(url_str)
        b_ok_to_auto_translate = True
    End Sub


    Private Sub frm_translate_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        bing.Navigate("http://www.bing.com/translator")
    End Sub

    Private Sub web_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles web.DocumentCompleted

    End Sub
    Private Sub cmb_language_from_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmb_language_to_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub tbx_from_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs)

    End Sub

    Private Sub BingTranslate()

        Try
            ' Needs the Bing document loaded with InputText and TranslateButton present. Any
            ' failure, such as a missing element, is swallowed and nothing is translated.
            Dim element As HtmlElement = bing.Document.GetElementById("InputText")

            element.InnerText = _from_text
            bing.Document.GetElementById("TranslateButton").InvokeMember("click")
        Catch ex As System.Exception

        End Try

    End Sub
    Private Sub timer_bing_Tick(sender As Object, e As EventArgs) Handles timer_bing.Tick
        ' Turned off first so that each run of bing_DocumentCompleted leads to a single fill and
        ' click.
        timer_bing.Enabled = False
        Call BingTranslate()

    End Sub

    Private Sub bing_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles bing.DocumentCompleted
        Try

            timer_bing.Enabled = True

        Catch ex As System.Exception

        End Try
    End Sub
End Class
