Public Class clsTranslate

    Public Structure strucLanguage

        Dim code As String
        Dim country As String
    End Structure

    Private a_language() As strucLanguage

    Private Sub InitCode()

        Me.a_language(0).code = "auto"
        Me.a_language(1).code = "af"
        Me.a_language(2).code = "sq"
        Me.a_language(3).code = "ar"
        Me.a_language(4).code = "hy"
        Me.a_language(5).code = "az"
        Me.a_language(6).code = "eu"
        Me.a_language(7).code = "be"
        Me.a_language(8).code = "bn"
        Me.a_language(9).code = "bg"
        Me.a_language(10).code = "ca"
        Me.a_language(11).code = "zh-CN"
        Me.a_language(12).code = "hr"
        Me.a_language(13).code = "cs"
        Me.a_language(14).code = "da"
        Me.a_language(15).code = "nl"
        Me.a_language(16).code = "en"
        Me.a_language(17).code = "eo"
        Me.a_language(18).code = "et"
        Me.a_language(19).code = "tl"
        Me.a_language(20).code = "fi"
        Me.a_language(21).code = "fr"
        Me.a_language(22).code = "gl"
        Me.a_language(23).code = "ka"
        Me.a_language(24).code = "de"
        Me.a_language(25).code = "el"
        Me.a_language(26).code = "gu"
        Me.a_language(27).code = "ht"
        Me.a_language(28).code = "iw"
        Me.a_language(29).code = "hi"
        Me.a_language(30).code = "hu"
        Me.a_language(31).code = "is"
        Me.a_language(32).code = "id"
        Me.a_language(33).code = "ga"
        Me.a_language(34).code = "it"
        Me.a_language(35).code = "ja"
        Me.a_language(36).code = "kn"
        Me.a_language(37).code = "ko"
        Me.a_language(38).code = "la"
        Me.a_language(39).code = "lv"
        Me.a_language(40).code = "lt"
        Me.a_language(41).code = "mk"
        Me.a_language(42).code = "ms"
        Me.a_language(43).code = "mt"
        Me.a_language(44).code = "no"
        Me.a_language(45).code = "fa"
        Me.a_language(46).code = "pl"
        Me.a_language(47).code = "pt"
        Me.a_language(48).code = "ro"
        Me.a_language(49).code = "ru"
        Me.a_language(50).code = "sr"
        Me.a_language(51).code = "sk"
        Me.a_language(52).code = "sl"
        Me.a_language(53).code = "es"
        Me.a_language(54).code = "sw"
        Me.a_language(55).code = "sv"
        Me.a_language(56).code = "ta"
        Me.a_language(57).code = "te"
        Me.a_language(58).code = "th"
        Me.a_language(59).code = "tr"
        Me.a_language(60).code = "uk"
        Me.a_language(61).code = "ur"
        Me.a_language(62).code = "vi"
        Me.a_language(63).code = "cy"
        Me.a_language(64).code = "yi"

        Me.a_language(0).country = "Detect language"
        Me.a_language(1).country = "Afrikaans"
        Me.a_language(2).country = "Albanian"
        Me.a_language(3).country = "Arabic"
        Me.a_language(4).country = "Armenian"
        Me.a_language(5).country = "Azerbaijani"
        Me.a_language(6).country = "Basque"
        Me.a_language(7).country = "Belarusian"
        Me.a_language(8).country = "Bengali"
        Me.a_language(9).country = "Bulgarian"
        Me.a_language(10).country = "Catalan"
        Me.a_language(11).country = "Chinese"
        Me.a_language(12).country = "Croatian"
        Me.a_language(13).country = "Czech"
        Me.a_language(14).country = "Danish"
        Me.a_language(15).country = "Dutch"
        Me.a_language(16).country = "English"
        Me.a_language(17).country = "Esperanto"
        Me.a_language(18).country = "Estonian"
        Me.a_language(19).country = "Filipino"
        Me.a_language(20).country = "Finnish"
        Me.a_language(21).country = "French"
        Me.a_language(22).country = "Galician"
        Me.a_language(23).country = "Georgian"
        Me.a_language(24).country = "German"
        Me.a_language(25).country = "Greek"
        Me.a_language(26).country = "Gujarati"
        Me.a_language(27).country = "Haitian Creole"
        Me.a_language(28).country = "Hebrew"
        Me.a_language(29).country = "Hindi"
        Me.a_language(30).country = "Hungarian"
        Me.a_language(31).country = "Icelandic"
        Me.a_language(32).country = "Indonesian"
        Me.a_language(33).country = "Irish"
        Me.a_language(34).country = "Italian"
        Me.a_language(35).country = "Japanese"
        Me.a_language(36).country = "Kannada"
        Me.a_language(37).country = "Korean"
        Me.a_language(38).country = "Latin"
        Me.a_language(39).country = "Latvian"
        Me.a_language(40).country = "Lithuanian"
        Me.a_language(41).country = "Macedonian"
        Me.a_language(42).country = "Malay"
        Me.a_language(43).country = "Maltese"
        Me.a_language(44).country = "Norwegian"
        Me.a_language(45).country = "Persian"
        Me.a_language(46).country = "Polish"
        Me.a_language(47).country = "Portuguese"
        Me.a_language(48).country = "Romanian"
        Me.a_language(49).country = "Russian"
        Me.a_language(50).country = "Serbian"
        Me.a_language(51).country = "Slovak"
        Me.a_language(52).country = "Slovenian"
        Me.a_language(53).country = "Spanish"
        Me.a_language(54).country = "Swahili"
        Me.a_language(55).country = "Swedish"
        Me.a_language(56).country = "Tamil"
        Me.a_language(57).country = "Telugu"
        Me.a_language(58).country = "Thai"
        Me.a_language(59).country = "Turkish"
        Me.a_language(60).country = "Ukrainian"
        Me.a_language(61).country = "Urdu"
        Me.a_language(62).country = "Vietnamese"
        Me.a_language(63).country = "Welsh"
        Me.a_language(64).country = "Yiddish"

    End Sub

    Function GetCode(ByVal country As String) As String

        Dim code_found As String = "en"
        For i As Integer = 0 To a_language.Length - 1
            If Trim(UCase(country)) = Trim(UCase(a_language(i).country)) Then
                code_found = a_language(i).code
                Return code_found
            End If
        Next

        Return code_found

    End Function

    Public Function Language2Combobox(ByVal MyCombobox As ComboBox) As Boolean

        For i As Integer = 0 To a_language.Length - 1
            MyCombobox.Items.Add(a_language(i).country)
        Next

        Return True
    End Function

    Public Function ConstructTranslateURL(ByVal from_text As String, ByVal from_code As String, ByVal to_code As String) As String

        Dim stringtext As String
        Dim translate_url As String
        stringtext = System.Uri.EscapeDataString(from_text)
        translate_url = "http://translate.google.com/#" & from_code & "/" & to_code & "/" & stringtext

        Return translate_url
    End Function

    Public Sub New()
        ReDim a_language(64)
        InitCode()
    End Sub

End Class
